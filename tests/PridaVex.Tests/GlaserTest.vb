Imports System.Reflection
Imports System.Windows.Forms
Imports PridaVex
Imports Xunit

''' <summary>
''' Condensa interstiziale e asciugatura (UNI EN ISO 13788, metodo mensile), calcolate a mano con
''' δ0 = 2·10⁻¹⁰ kg/(m s Pa), psat(θ) = 610.5 exp(17.269 θ / (237.3 + θ)), Rse 0.04, Rsi 0.13.
''' Parete dall'esterno: strato 1 d 0.01 m, λ 0.2 (R 0.05), μ muEst; strato 2 d dInt, λ 0.04, μ 100.
''' Interno 20 °C e phiI; d'inverno (ottobre-marzo) fuori 0 °C e 500 Pa, d'estate 20 °C e 1000 Pa.
''' </summary>
Public Class GlaserTest
    Inherits ProvaProgramma

    Private Function Parete(phiI As Double, muEst As Double, dInt As Double, Optional inverno As Boolean = True) As ClsParetePan
        Dim cli As New ClsClima
        For m As Integer = 1 To 12
            Dim freddo As Boolean = inverno And (m <= 3 Or m >= 10)
            cli.Te(m) = If(freddo, 0, 20)
            cli.Press(m) = If(freddo, 500, 1000)
        Next
        Dim p As New ClsParetePan(cli) With {.CondSup = New ClsCondSup(cli) With {.bDefault = 0, .PhiI = phiI}}
        p.materiali.Add(New ClsMateriale With {.Lambda = 0.2, .Spess = 0.01, .Mu = muEst})
        p.materiali.Add(New ClsMateriale With {.Lambda = 0.04, .Spess = dInt, .Mu = 100})
        p.CalcU()
        Return p
    End Function

    ''' <summary>
    ''' Ottobre, sd 100 m e 10 m: θ1 = 20 · 0.09 / 2.72 = 0.662 °C, psat 640.53 Pa; pi = 0.65 · 2336.95
    ''' = 1519.02 Pa; la retta da 500 a 1519 Pa supera psat: g = δ0 ((1519.02 - 640.53) / 10 -
    ''' (640.53 - 500) / 100) = 1.7289·10⁻⁸ kg/m²s, in 31 giorni 46.3 g/m² sull'interfaccia 1.
    ''' </summary>
    <Fact>
    Public Sub CondensaDiUnMeseSuFrmPress()
        ' La form prima: la prima form crea FrmMainPan, che crea un progetto nuovo.
        Dim frm As New FrmPress
        prog.pareti.Add(Parete(65, 10000, 0.1))
        frm.IDpar = prog.pareti.Count
        frm.GetType.GetMethod("FrmPress_Activated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
        Assert.Equal({"46.3", "46.3"}, {frm.grdCond.Rows(0).Cells("Interfaccia2").Value, frm.grdCond.Rows(0).Cells("CondAcc2").Value})
        Assert.Equal("ottobre", frm.cboMese.Text)
        Assert.NotNull(frm.picGlaser.Image)
        Assert.StartsWith("Condensa presente ma entro i limiti", frm.lblEsito.Text)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Un anno. Con 65 %: +1.7289·10⁻⁸ kg/m²s d'inverno (182 giorni: 271.9 g/m² a fine marzo),
    ''' d'estate l'interfaccia bagnata è a psat(20) = 2336.95 Pa: g = δ0 ((1519.02 - 2336.95) / 10 -
    ''' (2336.95 - 1000) / 100) = -1.9033·10⁻⁸; ad agosto restano 20.26 g/m², che a settembre evaporano
    ''' in 12.3 giorni: bCond 1. Con 80 % (pi 1869.56): +2.4299·10⁻⁸ e -1.2022·10⁻⁸, a fine settembre
    ''' restano 192.0 g/m²: bCond 2.
    ''' </summary>
    <Fact>
    Public Sub AccumuloEAsciugaturaNellAnno()
        Dim vap As New ClsGlaser(Parete(65, 10000, 0.1))
        Assert.Equal(1, vap.Parete.bCond)
        vap.CalcCond()
        Dim e As ClsInterfaccia = vap.interfacce(1)
        Assert.Equal({0.27186, 0.02026, 0}, {e.Ma(6), e.Ma(11), e.Ma(12)}.Select(Function(x) Math.Round(x, 5)))
        Assert.Equal(12.32, e.t1, 2)
        Assert.True(vap.MaAnno)
        Assert.Equal({1, 1, 1, 0}, {vap.Parete.bGrafMese(10), vap.Parete.bGrafMese(3), vap.Parete.bGrafMese(1), vap.Parete.bGrafMese(4)})
        vap = New ClsGlaser(Parete(80, 10000, 0.1))
        Assert.Equal(2, vap.Parete.bCond)
        vap.CalcCond()
        Assert.False(vap.MaAnno)
        Assert.Equal(0.19203, vap.interfacce(1).Ma(12), 5)
    End Sub

    ''' <summary>
    ''' Tutto l'anno 20 °C e 1000 Pa fuori, 65 % dentro; strato 1 con μ 10⁶ (sd 10000 m), strato 2 di
    ''' 0.11 m (sd 11 m) bagnato: 1 kg/m² a metà, a 2336.95 Pa, evapora con δ0 ((2336.95 - 1519.02) / 5.5
    ''' + (2336.95 - 1000) / 10005.5) = 2.9770·10⁻⁸ kg/m²s, 2.5721 g/m² al giorno: 388.8 giorni, cioè
    ''' il 13° mese (ottobre dell'anno 2), dove i 61.18 g/m² rimasti evaporano in 23.8 giorni. Lo
    ''' strato 1 bagnato perde δ0 (817.93 / 5011 + 1336.95 / 5000) = 8.61·10⁻¹¹ kg/m²s, 27 g/m² in 10 anni.
    ''' </summary>
    <Fact>
    Public Sub TempoDiAsciugaturaSuFrmAsciug()
        Dim frm As New FrmAsciug
        prog.pareti.Add(Parete(65, 1000000, 0.11, False))
        frm.IDpar = prog.pareti.Count
        For Each nome In {"FrmAsciug_Activated", "FrmAsciug_Load"}
            frm.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
        Next
        frm.cboStrati.SelectedIndex = 1
        Assert.Equal("Tempo di asciugatura: 13 mesi", frm.lblTempo.Text)
        With frm.grdCond.Rows(12)
            Assert.Equal("ottobre 2", .HeaderCell.Value)
            Assert.Equal({"0.0", "23.8"}, {.Cells("CondAcc3").Value, CDbl(.Cells("Giorni3").Value).ToString("0.0")})
        End With
        frm.cboStrati.SelectedIndex = 0
        Assert.Equal("Tempo di asciugatura maggiore di 10 anni", frm.lblTempo.Text)
        Assert.Equal(21, frm.grdCond.RowCount)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Ottobre, 30 % dentro (pi 701.09 Pa), strato 1 a tenuta (sd 10000 m), strato 2 di 0.006 m bagnato:
    ''' θ 4.865 °C sulla barriera (psat 863.67), 8.919 °C a metà (psat 1141.18); sd 0.3 m per metà. La
    ''' barriera riceve δ0 ((1141.18 - 863.67) / 0.3 - (863.67 - 500) / 10000) = 15.98 g/m² al giorno; lo
    ''' strato bagnato perde 41.33 g/m² al giorno e asciuga in 24.19 giorni, quando la barriera ha
    ''' 386.70 g/m². Nei 6.81 giorni che restano la barriera perde verso l'interno
    ''' δ0 ((863.67 - 701.09) / 0.6 - 363.67 / 10000) = 4.68 g/m² al giorno: 354.82 g/m² a fine mese.
    ''' </summary>
    <Fact>
    Public Sub InterfacciaCheAsciugaAMetaMese()
        Dim p As ClsParetePan = Parete(30, 1000000, 0.006)
        p.indBagnato = 2
        Dim vap As New ClsGlaser(p)
        vap.CalcTempoAsciug()
        Assert.Equal({0.35482, 0}, {vap.interfacce(1).Ma(1), vap.interfacce(2).Ma(1)}.Select(Function(x) Math.Round(x, 5)))
        Assert.Equal(24.19, vap.interfacce(2).t1, 2)
    End Sub
End Class
