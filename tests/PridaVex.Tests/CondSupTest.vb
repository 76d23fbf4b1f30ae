Imports PridaVex
Imports Xunit

''' <summary>Condizioni interne e verifiche superficiali (UNI EN ISO 13788), calcolate a mano.</summary>
Public Class CondSupTest
    Inherits ProvaProgramma

    ' Clima scritto a mano: riscaldamento da ottobre ad aprile; a marzo 5 °C e 700 Pa.
    Private Function Condizioni() As ClsCondSup
        Dim cli As New ClsClima
        Dim te() As Double = {0, 0, 2, 5, 10, 15, 20, 24, 24, 20, 14, 8, 3}
        For m As Integer = 1 To 12
            cli.Te(m) = te(m)
            cli.Press(m) = 700
            cli.risc(m) = If(m <= 4 Or m >= 10, 1, 0)
        Next
        Return New ClsCondSup(cli) With {.bDefault = 0}
    End Function

    <Fact>
    Public Sub PressioneInternaDaClasseEDaProduzione()
        Dim c As ClsCondSup = Condizioni()
        ' Classe 3: Δp = 810 Pa (20 - 5) / 20 = 607.5 Pa; pi = 700 + 1.10 × 607.5 = 1368.25 Pa
        c.TipoCalcSup = 0
        c.IndClass = 2
        c.Calcola()
        Assert.Equal(1368.25, c.Pi(3), 2)
        ' Δv = G / (n V) = 0.5 / (0.5 × 200) = 0.005 kg/m³; Δp = Δv × 462 × (273.15 + (20 + 5) / 2)
        ' = 659.85 Pa; pi = 700 + 1.10 × 659.85 = 1425.84 Pa
        c.TipoCalcSup = 2
        c.G = 0.5
        c.RicAria = 0.5
        c.Vol = 200
        c.Calcola()
        Assert.Equal(1425.84, c.Pi(3), 2)
    End Sub

    <Fact>
    Public Sub FattoreDiTemperaturaEMeseCritico()
        Dim c As ClsCondSup = Condizioni()
        ' 20 °C e 65 %: pi = 0.65 × 2337.0 = 1519.0 Pa. Muffa: psat(θsi) = 1519.0 / 0.8 = 1898.8 Pa,
        ' θsi = 16.69 °C; a gennaio (0 °C, il mese di riscaldamento più freddo) fRsi = 16.69 / 20 =
        ' 0.834 e R minima = 0.25 / (1 - 0.834) = 1.51 m²K/W. Condensa: θsi = 13.22 °C, fRsi = 0.661.
        c.Calcola()
        Assert.Equal(1, c.IndMese80)
        Assert.Equal(0.8344, c.FrsiMax80, 3)
        Assert.Equal(1.51, c.ResMin80, 2)
        Assert.Equal(1, c.IndMese100)
        Assert.Equal(0.6612, c.FattTemp100(1), 3)
        ' 20 %: pi = 467.4 Pa, θsi(muffa) = -0.53 °C, sotto ogni temperatura esterna: nessun mese critico.
        c.PhiI = 20
        c.Calcola()
        Assert.Equal(0, c.IndMese80)
        Assert.Equal(0, c.IndMese100)
        Assert.Equal(0.0, c.ResMin80)
    End Sub
End Class
