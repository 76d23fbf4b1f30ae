Imports System.Reflection
Imports System.Windows.Forms
Imports PridaVex
Imports Xunit

Public Class StruttureTest
    Inherits ProvaProgramma

    ''' <summary>
    ''' Parete dall'esterno: mattoni pieni 0.12 m (λ 0.8, R 0.15), intercapedine d'aria 0.05 m
    ''' (ε 0.9 e 0.9), EPS 0.06 m (λ 0.040, R 1.5), mattoni pieni 0.12 m; Rsi 0.13, Rse 0.04.
    ''' UNI EN ISO 6946, 10 °C: hr0 = 4σT³ = 5.1405, E = 1/(1/0.9 + 1/0.9 - 1) = 0.8182,
    ''' ha = max(1.25, 0.025/0.05) = 1.25, Rg = 1/(1.25 + 4.2058) = 0.18329; RT = 2.15329, U = 0.46441.
    ''' Debolmente ventilata con Av = 1000 mm²/m: fortemente ventilata conterebbero Rsi, la resistenza
    ''' d'aria ferma 1/(2.5 + 0.9·5.1405) = 0.14032 al posto di Rse e gli strati interni, cioè
    ''' RT,v = 1.92032; RT = 0.5·2.15329 + 0.5·1.92032 = 2.03681, U = 0.49096.
    ''' </summary>
    <Fact>
    Public Sub TrasmittanzaConIntercapedineNonVentilataEDebolmenteVentilata()
        Assert.Equal(0.46441, ParetePanConAria(1).U, 5)
        Dim p As ClsParetePan = ParetePanConAria(2)
        Assert.Equal(0.49096, p.U, 5)
        ' La copia ha strati propri e si ricalcola (ClsMateriale.Clone non copia resDebVent).
        p.CalcF()
        Dim copia As ClsParetePan = p.Clone()
        Assert.NotSame(p.materiali(1), copia.materiali(1))
        Assert.Equal(p.Yie, copia.Yie, 6)
    End Sub

    Private Function ParetePanConAria(IDaria As Integer) As ClsParetePan
        Dim p As New ClsParetePan(prog.clima)
        Dim aria As ClsMateriale = ApriMateriale("INA", IDaria, conn, "6946")(0)
        aria.Spess = 0.05
        aria.areaVent = 1000
        For Each m In {ApriMateriale("MUR", 1, conn, "10355")(0), aria, ApriMateriale("ISO", 3, conn, "10351")(0), ApriMateriale("MUR", 1, conn, "10355")(0)}
            p.materiali.Add(m)
        Next
        p.CalcU()
        Return p
    End Function

    ''' <summary>
    ''' UNI EN ISO 6946, prospetto 7: Rsi 0.10 ascendente, 0.13 orizzontale, 0.17 discendente; Rse
    ''' 0.04 verso l'esterno, uguale a Rsi verso un altro ambiente. D'estate il flusso di soffitti e
    ''' pavimenti si inverte. Attese: Rsi, Rse, RsiEst, RseEst.
    ''' </summary>
    <Theory>
    <InlineData(5, 4, 0.13, 0.04, 0.13, 0.04)>
    <InlineData(0, 4, 0.1, 0.04, 0.17, 0.04)>
    <InlineData(-1, 2, 0.17, 0.04, 0.1, 0.04)>
    <InlineData(-1, 3, 0.17, 0.17, 0.1, 0.1)>
    <InlineData(0, 1, 0.1, 0.1, 0.17, 0.17)>
    <InlineData(1, 0, 0.13, 0.13, 0.13, 0.13)>
    Public Sub ResistenzeSuperficialiPerFlussoELato(orient As Integer, bSupE As Integer, rsi As Double, rse As Double, rsiEst As Double, rseEst As Double)
        Dim p As New ClsParetePan(prog.clima) With {.Rsi = 1, .Rse = 1, .Orient = orient, .BsupE = bSupE}
        Assert.Equal({rsi, rse, rsiEst, rseEst}, {p.Rsi, p.Rse, p.RsiEst, p.RseEst})
    End Sub

    ''' <summary>
    ''' UNI EN ISO 13370, A = 100 m², P = 40 m, w = 0.3 m, λ = 2 W/mK: B' = 100/20 = 5 m.
    ''' Pavimento su terreno con U = 0.5: dt = 0.3 + 2/0.5 = 4.3 &lt; B', U = 2·2/(5π + 4.3)·ln(5π/4.3 + 1)
    ''' = 0.30738. Lo stesso pavimento su vespaio (h 0.3, Uw 1.5, ε 0.003, v 4, fw 0.05):
    ''' dg = 0.3 + 2·0.21 = 0.72, Ug = 4/(5π + 0.72)·ln(5π/0.72 + 1) = 0.76150,
    ''' Ux = 2·0.3·1.5/5 + 1450·0.003·4·0.05/5 = 0.354, U = 1/(1/0.5 + 1/1.11550) = 0.34525.
    ''' </summary>
    <Fact>
    Public Sub TrasmittanzaDelPavimentoControterra()
        Dim ct As New ClsControTerra With {.Upav = 0.5}
        Assert.Equal(0.30738, ct(-1), 5)
        ct.UpavSosp = 0.5
        Assert.Equal(0.34525, ct(-1), 5)
    End Sub

    ''' <summary>
    ''' Una parete costruita come l'utente nell'editor: intonaco di calce 0.015 m (ρ 1800, λ 0.8) e
    ''' mattoni pieni 0.12 m (ρ 1800, λ 0.8). Massa 27 + 216 = 243 kg/m², esclusi gli intonaci 216;
    ''' U = 1/(0.13 + 0.01875 + 0.15 + 0.04) = 2.952.
    ''' </summary>
    <Fact>
    Public Sub UnaStrutturaCostruitaNellEditor()
        prog.pareti.Add(New ClsParetePan(prog.clima) With {.descr = "Prova"})
        Dim frm As New FrmParete With {.IDpar = prog.pareti.Count}
        Gestore(frm, "FrmParete_Load", frm, EventArgs.Empty)
        Gestore(frm, "FrmParete_Activated", frm, EventArgs.Empty)
        Dim messaggi = ChiudiMessaggi(
            Sub()
                AggiungiStrato(frm, "INT", frm.rbtDato10351)
                AggiungiStrato(frm, "MUR", frm.rbtDato10355)
            End Sub)
        Assert.Empty(messaggi)
        Dim p As ClsParetePan = prog.pareti.Last
        Assert.Equal({"INT", "MUR"}, p.materiali.Select(Function(m) m.cat))
        Assert.Equal(4, frm.grdStrati.RowCount)
        Assert.Equal({"243.00", "216.00", "2.952"}, {frm.grdRis.Rows(1).Cells(0).Value, frm.grdRis.Rows(2).Cells(0).Value, frm.grdRis.Rows(4).Cells(0).Value})
        Assert.NotNull(frm.picGraf.Image)
        ' Il pannello del catalogo di due strati, chiesto due posizioni oltre l'ultimo strato, va in
        ' fondo; cambiata poi la fonte senza sceglierne una riga, "Aggiungi" chiede il materiale.
        frm.cboCat.SelectedIndex = frm.cboCat.Items.Cast(Of String).ToList.FindIndex(Function(x) x.StartsWith("ISO"))
        frm.rbtDatoUrsa.Checked = True
        frm.cboUrsa.SelectedIndex = 5
        Gestore(frm, "GrdMat_CellClick", frm.grdMat, New DataGridViewCellEventArgs(0, 0))
        frm.updNr.Value = 4
        Gestore(frm, "BtnAgg_Click", frm.btnAgg, EventArgs.Empty)
        frm.rbtDato10351.Checked = True
        Assert.Single(ChiudiMessaggi(Sub() Gestore(frm, "BtnAgg_Click", frm.btnAgg, EventArgs.Empty)))
        Assert.Equal({"INT", "MUR", "MR", "VAR"}, p.materiali.Select(Function(m) m.cat))
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' FrmPareti: "Giù" due volte e poi "Su" spostano sempre la struttura scelta, B della seconda
    ''' riga (ABCD, ACBD, ACDB, ACBD), perché la riga spostata resta quella corrente.
    ''' </summary>
    <Fact>
    Public Sub SuEGiuSpostanoSempreLaStessaStruttura()
        Dim frm As New FrmPareti
        prog = New ClsProgPan
        For Each d In {"A", "B", "C", "D"}
            prog.pareti.Add(New ClsParetePan(prog.clima) With {.descr = d})
        Next
        Gestore(frm, "FrmPareti_Activated", frm, EventArgs.Empty)
        frm.grdPareti.CurrentCell = frm.grdPareti.Rows(1).Cells(0)
        For Each nome In {"BtnGiu_Click", "BtnGiu_Click", "BtnSu_Click"}
            Gestore(frm, nome, frm, EventArgs.Empty)
        Next
        Assert.Equal("ACBD", String.Concat(prog.pareti.Select(Function(p) p.descr)))
        frm.Dispose()
    End Sub

    ''' <summary>Categoria, fonte, prima riga della lista e "Aggiungi", come li sceglie l'utente.</summary>
    Private Sub AggiungiStrato(frm As FrmParete, cat As String, fonte As RadioButton)
        frm.cboCat.SelectedIndex = frm.cboCat.Items.Cast(Of String).ToList.FindIndex(Function(x) x.StartsWith(cat))
        fonte.Checked = True
        Gestore(frm, "GrdMat_CellClick", frm.grdMat, New DataGridViewCellEventArgs(0, 0))
        Gestore(frm, "BtnAgg_Click", frm.btnAgg, EventArgs.Empty)
    End Sub

    Private Shared Sub Gestore(frm As Form, nome As String, ParamArray argomenti() As Object)
        frm.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, argomenti)
    End Sub
End Class
