Imports Mono.Data.Sqlite
Imports Xunit

''' <summary>
''' Tests the trial gate on a new user's database: verifAttiv reports the trial days left, and
''' memCod checks the code set in PW. Sql reads or rewrites table tc directly, to see what was
''' stored or to move the trial's start date back.
''' </summary>
Public Class AttivazioneTest
    Inherits ProvaProgramma

    <Fact>
    Public Sub UnNuovoUtenteHaTuttoIlPeriodoDiProva()
        Assert.Equal(30, PridaVex.verifAttiv())
        Assert.Equal(0, PridaVex.bTipoAttiv)
        ' the second start reads the row the first one wrote
        Assert.Equal(30, PridaVex.verifAttiv())
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM tc")))
    End Sub

    <Fact>
    Public Sub UnaProvaIniziataDa40GiorniEScaduta()
        PridaVex.verifAttiv()
        ' Moving dataAtt back 40 days puts the start beyond the 30-day trial, so the next check
        ' returns 0.
        Sql("UPDATE tc SET dataAtt='" & Now.AddDays(-40).ToString("yyyy-MM-dd") & "'")
        Assert.Equal(0, PridaVex.verifAttiv())
    End Sub

    <Fact>
    Public Sub UnCodiceErratoERifiutatoENonSiMemorizza()
        PridaVex.verifAttiv()
        PridaVex.PW = 123
        Dim esito As Boolean
        ' The rejected code brings up a modal message; ChiudiMessaggi closes it and returns its
        ' text, whose first word is checked.
        Dim testi = ChiudiMessaggi(Sub() esito = PridaVex.memCod())
        Assert.False(esito)
        Assert.Equal("Attivazione", testi.Single.Trim.Split(" "c)(0))
        Assert.Equal(0.0, CDbl(Sql("SELECT PW FROM tc")))
        Assert.Equal(30, PridaVex.verifAttiv())
        Assert.Equal(0, PridaVex.bTipoAttiv)
    End Sub

    ''' <summary>Runs a statement on the user's database file, beside the program's connection.</summary>
    Private Function Sql(testo As String) As Object
        ' A separate connection to ursaU.mdb in percorsoUte, with backslashes turned into slashes.
        Using c As New SqliteConnection("Data Source=" & PridaVex.percorsoUte.Replace("\", "/") & "/ursaU.mdb")
            c.Open()
            Return New SqliteCommand(testo, c).ExecuteScalar()
        End Using
    End Function
End Class
