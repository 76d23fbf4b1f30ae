Imports System.Collections.ObjectModel
Imports PridaVex
Imports Xunit

Public Class ParamInerzTest
    Inherits ProvaProgramma

    ''' <summary>
    ''' One layer, 0.20 m, lambda 1, rho 2000, c 1000, Rsi 0.13, Rse 0.04 (UNI EN ISO 13786):
    ''' delta = sqrt(lambda T / (pi rho c)) = 0.1173 m, xi = 1.7055; Z = Zse Z1 Zsi gives
    ''' |Y12| = 1.3403 W/m²K, arg Y12 = -94.7°, a lag of 6.32 h; U = 1/0.37, fa = 0.4959.
    ''' </summary>
    <Fact>
    Public Sub UnoStratoOmogeneoDaTrasmittanzaPeriodicaESfasamento()
        Dim m As New ClsMateriale With {.cat = "CLS", .Lambda = 1, .Rho = 2000, .C = 1000}
        m.Spess = 0.2
        Dim strati As New Collection(Of ClsMateriale) From {m}
        Dim p As New ClsParamInerz
        p.CalcF(strati, 1 / 0.37, 0.13, 0.04, 0)
        Assert.Equal(1.3403, p.Yie, 4)
        Assert.Equal(0.4959, p.Fa, 4)
        Assert.Equal(6.32, p.Phi, 2)
    End Sub
End Class
