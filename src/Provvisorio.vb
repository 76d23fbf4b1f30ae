' Dichiarazioni provvisorie, solo per la compilazione: i tipi che le issue successive scrivono per
' davvero. Nessun comportamento; ogni issue toglie da qui i tipi che scrive.
Imports System.Data.OleDb

Public Class ClsInterfaccia
    Public bCond As Boolean
    Public Gc(120) As Double
    Public Ma(120) As Double
    Public MaMax As Double
    Public t1 As Double
End Class

Public Class ClsGlaser
    Public interfacce As New List(Of ClsInterfaccia)
    Public MaAnno As Boolean
    Public MaMax As Double
    Public NrMesi As Integer
    Public Parete As ClsParetePan
    Public Sub New(parete As ClsParetePan)
    End Sub
    Public Sub CalcCond()
    End Sub
    Public Sub CalcTempoAsciug()
    End Sub
End Class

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
    Public Sub GrafInterf(pic As PictureBox, VAP As ClsGlaser, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer)
    End Sub
    Public Sub GrafBagnato(pic As PictureBox, parete As ClsParetePan, indBagnato As Integer, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer)
    End Sub
    Public Sub GrafGlaser(mese As Integer, pic As PictureBox, VAP As ClsGlaser, file As String, w As Integer, h As Integer)
    End Sub
    Public Sub GraficoCond(pic As PictureBox, VAP As ClsGlaser, file As String, w As Integer, h As Integer)
    End Sub
    Public Sub GraficoTE(pic As PictureBox, te As ClsTempEst, file As String, w As Integer, h As Integer)
    End Sub
End Module

Public Class FrmFattTemp
    Inherits Form
    Public IDpar As Integer
End Class

Public Class FrmPress
    Inherits Form
    Public IDpar As Integer
End Class

Public Class FrmSelRel
    Inherits Form
    Public IDpar As Integer
End Class
