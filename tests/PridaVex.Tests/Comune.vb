Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts each test as the program starts, for a new user: the user folder ~/URSA (under the HOME
''' that prove.runsettings gives the tests) is removed, then ImpostaDBursa opens the databases
''' beside the program and copies the user's database anew, and the trial is checked.
''' </summary>
Public MustInherit Class ProvaProgramma
    Implements IDisposable

    Protected Sub New()
        Dim documenti As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        Assert.StartsWith("/tmp/pridavex-prove", documenti)
        If Directory.Exists(documenti & "/URSA") Then Directory.Delete(documenti & "/URSA", True)
        PridaVex.ImpostaDBursa()
        ' as the program starts: every test runs behind the trial gate, within its 30 days
        Assert.True(PridaVex.verifAttiv() > 0)
    End Sub

    ''' <summary>Runs azione and closes every modal window it shows; returns the texts they showed.</summary>
    Protected Shared Function ChiudiMessaggi(azione As Action) As List(Of String)
        Dim testi As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If f.Modal Then
                                       testi.Add(TestoDi(f))
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            azione()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return testi
    End Function

    Private Shared Function TestoDi(c As Control) As String
        Return c.Text & " " & String.Join(" ", c.Controls.Cast(Of Control).Select(Function(x) TestoDi(x)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        PridaVex.conn.Close()
        PridaVex.connUte.Close()
        PridaVex.connUrsa.Close()
    End Sub
End Class
