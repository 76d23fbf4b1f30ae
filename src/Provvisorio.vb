' Dichiarazioni provvisorie, solo per la compilazione: i tipi che le issue successive scrivono per
' davvero. Nessun comportamento; ogni issue toglie da qui i tipi che scrive.

Public Class FrmSelRel
    Inherits Form
    Public IDpar As Integer
End Class
