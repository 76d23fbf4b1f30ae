' Dichiarazioni provvisorie, solo per la compilazione: i tipi che le issue successive scrivono per
' davvero. Nessun comportamento; ogni issue toglie da qui i tipi che scrive.
Imports System.Data.OleDb

Public Class ClsControTerra
    Public Spess As Double
    Public Umuro As Double
    Public Upav As Double
    Public UpavSosp As Double
    Default Public ReadOnly Property Item(orient As Integer) As Double
        Get
            Return 0
        End Get
    End Property
    Public Function Clone() As ClsControTerra
        Return Nothing
    End Function
End Class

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

Public Class ClsParetePan
    Public bCond As Byte
    Public bGrafMese(12) As Byte
    Public BmuffaSup As Byte
    Public BsupE As Integer
    Public BsupI As Integer
    Public Bvent As Integer
    Public Chi As Double
    Public CondSup As ClsCondSup
    Public descr As String = ""
    Public indBagnato As Integer
    Public MassaSup As Double
    Public MassaSupInt As Double
    Public materiali As New ObjectModel.Collection(Of ClsMateriale)
    Public Orient As Integer
    Public ParInerz As New ClsParamInerz
    Public Rse As Double
    Public RseEst As Double
    Public Rsi As Double
    Public RsiEst As Double
    Public Spess As Double
    Public U As Double
    Public Uest As Double
    Public Yie As Double
    Public Sub New(clima As ClsClima)
    End Sub
    Public Sub Apri(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, ID As Integer, x As String)
    End Sub
    Public Sub Salva(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, ID As Integer, x As String, flag As Integer)
    End Sub
    Public Sub CreaTabella(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, x As String)
    End Sub
    Public Sub CalcU()
    End Sub
    Public Sub CalcMassaSup()
    End Sub
    Public Sub CalcF()
    End Sub
    Public Function Clone() As ClsParetePan
        Return Nothing
    End Function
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

Public Module modGraf
    Public Sub GraficoUrsa(pic As PictureBox, parete As ClsParetePan, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer, flag As Integer, file As String, w As Integer, h As Integer, scala As Integer)
    End Sub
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

Public Class FrmApriPar
    Inherits Form
    Public parete As ClsParetePan
End Class

Public Class FrmArchMat
    Inherits Form
End Class

Public Class FrmControTerra
    Inherits Form
    Public IDpar As Integer
End Class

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

Public Class frmPosiz
    Inherits Form
    Public orient As Integer
    Public bSupE As Integer
    Public bSupI As Integer
End Class

Public Class frmSalvaProgToArch
    Inherits Form
    Public lblSalva As New Label
    Public R As Integer
End Class
