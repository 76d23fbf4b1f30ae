Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports PridaVex
Imports Xunit

''' <summary>File di progetto, archivio delle strutture e archivio dei materiali dell'utente.</summary>
Public Class ArchivioTest
    Inherits ProvaProgramma

    ''' <summary>La finestra principale c'è già, come nel programma (crearla ricrea prog).</summary>
    Public Sub New()
        Dim f As Form = Global.PridaVex.My.MyProject.Forms.FrmMainPan
        prog = New ClsProgPan
    End Sub

    ''' <summary>Una struttura costruita come nell'editor: strati, poi CalcMassaSup, CalcU e CalcF.</summary>
    Private Function Struttura(descr As String, orient As Integer, bSupE As Integer, ParamArray strati() As ClsMateriale) As ClsParetePan
        Dim p As New ClsParetePan(prog.clima) With {.descr = descr, .Orient = orient, .BsupE = bSupE}
        For Each m In strati
            p.materiali.Add(m)
        Next
        p.CalcMassaSup()
        p.CalcU()
        p.CalcF()
        prog.pareti.Add(p)
        Return p
    End Function

    Private Shared Function Mat(cat As String, ID As Integer, norma As String, spess As Double) As ClsMateriale
        Dim m As ClsMateriale = ApriMateriale(cat, ID, conn, norma)(0)
        m.Spess = spess
        Return m
    End Function

    ''' <summary>Dati, strati e risultati di una struttura, per confrontarla con la sua copia riaperta.</summary>
    Private Shared Function Impronta(p As ClsParetePan) As String
        Dim c As ClsCondSup = p.CondSup
        Dim v As New List(Of Object) From {p.descr, p.Orient, p.BsupE, p.BsupI, p.Rsi, p.Rse, p.U, p.Uest, p.Yie, p.MassaSup,
            p.MassaSupInt, p.Bvent, p.bCond, p.BmuffaSup, c.controTerra(p.Orient), c.bDefault, c.Tint, c.PhiI, c.IndMese80, c.FrsiMax80, c.Te(1)}
        For Each m In p.materiali
            v.AddRange({m.cat, m.descr, m.Spess, m.Lambda, m.Rho, m.C, m.Mu, m.Vent, m.areaVent, m.EpsEst, m.Res, m.bUte, m.SdVar(0.6)})
        Next
        Return String.Join("|", v.Select(Function(x) If(TypeOf x Is Double, CDbl(x).ToString("R"), x.ToString)))
    End Function

    ''' <summary>
    ''' Un progetto (Abbiategrasso, interno al 60 %) con una parete con intercapedine debolmente ventilata,
    ''' un pavimento su terreno con le sue condizioni interne e i suoi dati del terreno, e una parete
    ''' con un prodotto del catalogo e un freno al vapore a sd variabile, salvato e riaperto con
    ''' modIO.Salva e modIO.Apri, torna uguale: dati, strati, condizioni interne e risultati.
    ''' </summary>
    <Fact>
    Public Sub ProgettoSalvatoERiapertoTornaUguale()
        prog.descr = "Casa Rossi"
        prog.anagr.committente = "Mario Rossi"
        prog.clima.Sigla = "MI"
        prog.clima.SiglaRif = "MI"
        prog.clima.IDcomune = 2
        prog.condInt.PhiI = 60
        prog.condInt.Calcola()
        Dim aria As ClsMateriale = Mat("INA", 2, "6946", 0.05)
        aria.areaVent = 1000
        Struttura("Parete con intercapedine", 1, 4, Mat("MUR", 1, "10355", 0.12), aria, Mat("ISO", 3, "10351", 0.06), Mat("MUR", 1, "10355", 0.12))
        Dim pav As ClsParetePan = Struttura("Pavimento", -1, 2, Mat("ISO", 3, "10351", 0.08), Mat("MUR", 1, "10355", 0.2))
        pav.CondSup.bDefault = 0
        pav.CondSup.Tint = 18
        pav.CondSup.controTerra.Area = 80
        pav.CondSup.controTerra.Upav = pav.U
        pav.CalcU()
        Dim prodotto = ApriMaterialeUrsa(7)
        Struttura("Parete con pannello", 1, 4, Mat("MUR", 1, "10355", 0.25), prodotto(0), prodotto(1), Mat("IMP", 1, "10456", 0.0002))
        Dim prima As List(Of String) = prog.pareti.Select(Function(p) Impronta(p)).ToList
        Assert.True(prog.pareti(1).CondSup.controTerra(-1) > 0)

        sFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "prova.ursa")
        Assert.Single(ChiudiMessaggi(Sub() modIO.Salva()))
        modIO.Apri()

        Assert.Equal({"Casa Rossi", "Mario Rossi", "MI", "Abbiategrasso", "60"}, {prog.descr, prog.anagr.committente, prog.clima.SiglaRif, prog.clima.Comune, prog.condInt.PhiI.ToString})
        Assert.NotEqual(0, prog.condInt.IndMese80)
        Assert.Equal(prima, prog.pareti.Select(Function(p) Impronta(p)).ToList)
    End Sub

    ''' <summary>
    ''' "Salva con nome" annullato lascia il file del progetto; senza il modello di progetto il
    ''' salvataggio si ferma al suo messaggio, non scrive il file e toglie l'attesa.
    ''' </summary>
    <Fact>
    Public Sub SalvaConNomeAnnullatoEModelloMancante()
        sFile = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "annullato.ursa")
        File.Delete(sFile)
        Dim frm As Form = Global.PridaVex.My.MyProject.Forms.FrmMainPan
        ChiudiMessaggi(Sub() frm.GetType.GetMethod("MnuItemSalvaNome_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty}))
        Assert.EndsWith("annullato.ursa", sFile)
        Dim modello As String = Path.Combine(percorsoAppl, "PROG", "prog.ursa")
        File.Move(modello, modello & ".x")
        Try
            Assert.Single(ChiudiMessaggi(Sub() modIO.Salva()))
        Finally
            File.Move(modello & ".x", modello)
        End Try
        Assert.False(File.Exists(sFile) Or Application.UseWaitCursor)
    End Sub

    ''' <summary>
    ''' Salva tutti gli elementi in archivio: la prima volta non chiede; la seconda chiede per ogni
    ''' struttura già presente e "Interrompi" ferma tutto, "Sovrascrivi tutti" non chiede più e
    ''' sovrascrive al loro posto, "Sovrascrivi" chiede di nuovo per la successiva.
    ''' </summary>
    <Fact>
    Public Sub SalvataggioInArchivioConLeRisposteAllaSovrascrittura()
        Dim a As ClsParetePan = Struttura("A", 1, 4, Mat("MUR", 1, "10355", 0.12))
        Struttura("B", 1, 4, Mat("MUR", 1, "10355", 0.25))
        Assert.Equal({1, 0}, SalvaTutti(""))
        a.materiali(0).Spess = 0.3
        Assert.Equal({-2, 1}, SalvaTutti("btnStop"))
        Assert.Equal(0.12, DallArchivio("A").materiali(0).Spess)
        Assert.Equal({1, 2}, SalvaTutti("btnSi"))
        Assert.Equal(0.3, DallArchivio("A").materiali(0).Spess)
        a.materiali(0).Spess = 0.2
        Assert.Equal({-1, 1}, SalvaTutti("btnTutti"))
        Assert.Equal(0.2, DallArchivio("A").materiali(0).Spess)
        Using f As New FrmApriPar
            Assert.Equal(2, f.lstPareti.Items.Count)
        End Using
    End Sub

    ''' <summary>SalvaArch, rispondendo con il bottone dato; restituisce il risultato e le domande fatte.</summary>
    Private Shared Function SalvaTutti(bottone As String) As Integer()
        Dim domande As Integer = 0
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of frmSalvaProgToArch).Where(Function(x) x.Visible).ToList
                                   domande += 1
                                   CType(f.Controls(bottone), Button).PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Return {SalvaArch(), domande}
        Finally
            t.Dispose()
        End Try
    End Function

    ''' <summary>La struttura dell'archivio come la sceglie l'utente in "Aggiungi da archivio".</summary>
    Private Shared Function DallArchivio(descr As String) As ClsParetePan
        Using f As New FrmApriPar
            f.lstPareti.SelectedItem = f.lstPareti.Items.Cast(Of ClsCboItem).Single(Function(x) x.testo = descr)
            f.GetType.GetMethod("BtnApri_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.btnApri, EventArgs.Empty})
            Return f.parete
        End Using
    End Function

    ''' <summary>
    ''' Archivio materiali: un materiale senza nome o senza conduttività è rifiutato; uno completo è
    ''' scritto da SalvaMateriale (C in kcal/kgK) e ApriMateriale lo rilegge (C in J/kgK); modificato,
    ''' resta uno con i valori nuovi.
    ''' </summary>
    <Fact>
    Public Sub MaterialeUtenteScrittoERiletto()
        Dim f As New FrmArchMat
        f.cboCat.SelectedIndex = f.cboCat.Items.Cast(Of String).ToList.FindIndex(Function(x) x.StartsWith("ISO"))
        Dim salva = Sub() f.GetType.GetMethod("BtnSalva_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.btnSalva, EventArgs.Empty})
        f.txtSpess.Text = "0,1"
        f.txtRho.Text = "35"
        f.txtC.Text = "1450"
        f.txtMu.Text = "60"
        Assert.Single(ChiudiMessaggi(salva))
        f.txtDescr.Text = "EPS grafitato"
        Assert.Single(ChiudiMessaggi(salva))
        f.txtLambda.Text = "0.031"
        Assert.Empty(ChiudiMessaggi(salva))
        Dim m As ClsMateriale = ApriMateriale("ISO", 1, connUte)(0)
        Assert.Equal({"EPS grafitato", "0.1", "35", "0.031", "1450", "60"}, {m.descr, m.Spess.ToString, m.Rho.ToString, m.Lambda.ToString, m.C.ToString("0.######"), m.Mu.ToString})

        f.GetType.GetMethod("GrdMat_CellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.grdMat, New DataGridViewCellEventArgs(0, 0)})
        f.txtLambda.Text = "0.030"
        salva()
        Assert.Equal(1, f.grdMat.RowCount)
        Assert.Equal(0.03, ApriMateriale("ISO", 1, connUte)(0).Lambda)
        f.Dispose()
    End Sub
End Class
