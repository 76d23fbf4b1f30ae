' Dichiarazioni provvisorie, solo per la compilazione: i tipi che le issue successive scrivono per
' davvero. Nessun comportamento; ogni issue toglie da qui i tipi che scrive.
Imports System.Data.OleDb

Public Class FrmApriPar
    Inherits Form
    Public parete As ClsParetePan
End Class

Public Class FrmArchMat
    Inherits Form
End Class

Public Class frmSalvaProgToArch
    Inherits Form
    Public lblSalva As New Label
    Public R As Integer
End Class
