Imports PridaVex
Imports Xunit

Public Class ClimaTest
    Inherits ProvaProgramma

    ''' <summary>
    ''' Varzi (PV), 416 m, GG DPR 2892, riferimento Pavia 77 m, gradiente 1/178 = 0.005618 °C/m:
    ''' dT = 339 * 0.005618 = 1.9045. UNI 10349:1994 gennaio 0.9 °C, 547 Pa: Te = -1.0045;
    ''' UR = 547 / ps(0.9) = 547 / 651.66 = 0.8394, costante; ps(-1.0045) = 610.5 exp(21.875 *
    ''' -1.0045 / 264.4955) = 561.83 Pa (ghiaccio), Press = 471.6. Zona E, stagione 15/10-15/4:
    ''' 17 giorni in ottobre, 15 in aprile, 183 in tutto. GG calcolati = somma di giorni * (20 - Te)
    ''' da ottobre ad aprile (Te 11.2955, 5.0955, 0.2955, -1.0045, 1.6955, 6.8955, 11.5955) =
    ''' 2901.92, cioè 2902. Dati 2016 (1.8 °C): Te = -0.1045. Riferimento Piacenza 61 m, 2016
    ''' (1.5 °C): Te = 1.5 - 355 * 0.005618 = -0.4944.
    ''' </summary>
    <Fact>
    Public Sub ComuneInQuotaConDatiDelCapoluogoDiRiferimento()
        Dim c As New ClsClima With {.IndNorma = 0, .Sigla = "PV", .IDcomune = 8}
        Assert.Equal("Varzi", c.Comune)
        Assert.Equal(416.0, c.Alt)
        Assert.Equal(-1.0045, c.Te(1), 4)
        Assert.Equal(0.8394, c.Urel(1), 4)
        Assert.Equal(471.6, c.Press(1), 1)
        Assert.Equal(2892.0, c.GG)
        Assert.Equal("E", c.Zc)
        Assert.Equal(New Double() {31, 28, 31, 15, 0, 0, 0, 0, 0, 17, 30, 31}, c.risc.Skip(1))
        Assert.Equal(183, c.Drisc)
        c.IndGG = 1
        Assert.Equal(2902.0, c.GG)
        c.IndNorma = 1
        Assert.Equal(-0.1045, c.Te(1), 4)
        c.SiglaRif = "PC"
        Assert.Equal(-0.4944, c.Te(1), 4)
    End Sub

    ''' <summary>DPR 412/93 art. 2: A fino a 600 GG, B 601-900, C 901-1400, D 1401-2100, E 2101-3000, F oltre.</summary>
    <Fact>
    Public Sub ZoneClimaticheAiLimitiDelleFasce()
        Dim gg() As Double = {600, 601, 900, 901, 1400, 1401, 2100, 2101, 3000, 3001}
        Assert.Equal("ABBCCDDEEF", String.Concat(gg.Select(Function(g) ClsClima.ZonaClimatica(g))))
    End Sub

    ''' <summary>
    ''' Milano (Lombardia, zona E) nasconde la colonna 2015, dà le etichette regionali e i limiti del
    ''' 2021 già dal 2016 (pareti 0.28); Piacenza (Emilia, zona E) rimostra i valori nazionali del
    ''' 2015 (pareti 0.30) benché la zona non cambi.
    ''' </summary>
    <Fact>
    Public Sub LaProvinciaScelta()
        prog = New ClsProgPan
        Dim f As New FrmClima
        f.cboProv.SelectedItem = "MI - Milano"
        Assert.Equal({"MI - Milano", "LO - Lodi", "PV - Pavia"}, f.cboProv2.Items.Cast(Of String))
        Assert.Equal("E", f.lblZona.Text)
        Assert.False(f.grdUrif.Columns(0).Visible)
        Assert.Equal("Dal 1°gennaio 2016", f.grdUlim.Columns(1).HeaderCell.Value)
        Assert.Equal("0.28", f.grdUlim.Rows(1).Cells(0).Value)
        f.cboProv.SelectedItem = "PC - Piacenza"
        Assert.True(f.grdUrif.Columns(0).Visible)
        Assert.Equal("0.30", f.grdUlim.Rows(1).Cells(0).Value)
        f.Dispose()
    End Sub

    ''' <summary>DM 26/06/2015 App. A e B, DM 26/01/2010, DM 06/08/2020 All. E (coperture, pareti, pavimenti).</summary>
    <Fact>
    Public Sub TrasmittanzeDiRiferimentoLimiteEPerLeDetrazioni()
        DefUrif("E", 0)
        Assert.Equal({0.25, 0.3, 0.3, 0.22, 0.26, 0.26}, Urif.Cast(Of Double))
        DefUrif("C", 1)
        Assert.Equal({0.8, 0.8, 0.8, 0.8, 0.8, 0.8}, Urif.Cast(Of Double))
        DefUlim("D", "EMILIA", 0)
        Assert.Equal({0.28, 0.36, 0.36, 0.26, 0.32, 0.32}, Ulim.Cast(Of Double))
        DefUlim("E", "LOMBARDIA", 0)
        Assert.Equal({0.24, 0.28, 0.29, 0.24, 0.28, 0.29}, Ulim.Cast(Of Double))
        DefUdetr("E")
        Assert.Equal({0.24, 0.27, 0.3, 0.2, 0.23, 0.25}, Udetr.Cast(Of Double))
        DefUdetr("C")
        Assert.Equal({0.32, 0.34, 0.4, 0.27, 0.3, 0.3}, Udetr.Cast(Of Double))
    End Sub
End Class
