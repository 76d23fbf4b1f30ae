' Dichiarazioni provvisorie, solo per la compilazione: i tipi che le issue successive scrivono per
' davvero. Nessun comportamento; ogni issue toglie da qui i tipi che scrive.
Imports System.Data.OleDb

Public Class ClsTempEst
    Public Alpha As Double
    Public Birr As Byte
    Public Fa As Double
    Public Orient As Integer
    Public Phi As Double
    Public TsupEst(24) As Double
    Public TsupInt(24) As Double
    Public Sub New(parete As ClsParetePan)
    End Sub
End Class

Public Module modGrafProvvisorio
    Public Sub GraficoTE(pic As PictureBox, te As ClsTempEst, file As String, w As Integer, h As Integer)
    End Sub
End Module

Public Class FrmApriPar
    Inherits Form
    Public parete As ClsParetePan
End Class

Public Class FrmArchMat
    Inherits Form
End Class

Public Class FrmSelRel
    Inherits Form
    Public IDpar As Integer
End Class

Public Class frmSalvaProgToArch
    Inherits Form
    Public lblSalva As New Label
    Public R As Integer
End Class
