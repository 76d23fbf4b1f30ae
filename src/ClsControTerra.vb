''' <summary>
''' Scambio termico attraverso il terreno (UNI EN ISO 13370): trasmittanza equivalente del sistema
''' struttura-terreno per una parete interrata, un pavimento su terreno o un pavimento su vespaio
''' aerato. L'editor scrive la U della struttura: Umuro per una parete, Upav per un pavimento su
''' terreno, UpavSosp per uno su vespaio; l'ultimo dei due scritti dice quale pavimento è.
''' </summary>
Public Class ClsControTerra
    ''' <summary>Area del pavimento [m²] e suo perimetro esposto [m].</summary>
    Public Area As Double = 100
    Public Perim As Double = 40
    ''' <summary>Spessore delle pareti perimetrali [m] (per una parete interrata, il suo).</summary>
    Public Spess As Double = 0.3
    ''' <summary>Conduttività del terreno [W/mK]: 2.0 argilla o limo, il valore della norma se non è noto.</summary>
    Public Lambda As Double = 2
    ''' <summary>Profondità del pavimento del piano interrato sotto il terreno [m].</summary>
    Public Prof As Double = 2.5
    ''' <summary>Vespaio: altezza del pavimento sul terreno [m], U delle sue pareti [W/m²K], area delle aperture per metro di perimetro [m²/m], velocità del vento [m/s] e fattore di schermatura del vento.</summary>
    Public Hvesp As Double = 0.3
    Public Uw As Double = 1.5
    Public AreaAp As Double = 0.003
    Public Vvento As Double = 4
    Public Fw As Double = 0.05
    Public Umuro As Double
    Private mUpav, mUpavSosp As Double
    Private bVespaio As Boolean

    ''' <summary>Resistenze superficiali interna ed esterna di un pavimento nella norma [m²K/W].</summary>
    Private Const Rsi As Double = 0.17
    Private Const Rse As Double = 0.04

    Public Property Upav As Double
        Get
            Return mUpav
        End Get
        Set(value As Double)
            mUpav = value
            bVespaio = False
        End Set
    End Property

    Public Property UpavSosp As Double
        Get
            Return mUpavSosp
        End Get
        Set(value As Double)
            mUpavSosp = value
            bVespaio = True
        End Set
    End Property

    ''' <summary>
    ''' Trasmittanza equivalente [W/m²K]: per orient > 0 quella della parete interrata, altrimenti
    ''' quella del pavimento. B' = A/(0.5 P); lo spessore equivalente d = w + λ (Rsi + Rf + Rse) è
    ''' w + λ/U, perché U della struttura comprende già Rsi e Rse. Una U nulla (nessuno strato) dà 0.
    ''' </summary>
    Default Public ReadOnly Property Item(orient As Integer) As Double
        Get
            Dim B As Double = Area / (0.5 * Perim)
            If orient > 0 Then
                ' Parete di piano interrato riscaldato; il suo pavimento, non isolato, dà dt.
                Dim dt As Double = Spess + Lambda * (Rsi + Rse)
                Dim dw As Double = Lambda / Umuro
                If dw < dt Then dt = dw
                Return 2 * Lambda / (Math.PI * Prof) * (1 + 0.5 * dt / (dt + Prof)) * Math.Log(Prof / dw + 1)
            ElseIf bVespaio Then
                ' U = 1 / (1/Uf + 1/(Ug + Ux)): Ug dal terreno sotto il vespaio (non isolato), Ux dalle
                ' pareti del vespaio e dalla ventilazione.
                Dim Ug As Double = Upavimento(Spess + Lambda * (Rsi + Rse), B)
                Dim Ux As Double = 2 * Hvesp * Uw / B + 1450 * AreaAp * Vvento * Fw / B
                Return 1 / (1 / mUpavSosp + 1 / (Ug + Ux))
            Else
                Return Upavimento(Spess + Lambda / mUpav, B)
            End If
        End Get
    End Property

    ''' <summary>Pavimento su terreno: non isolato o poco isolato (dt &lt; B') o ben isolato.</summary>
    Private Function Upavimento(dt As Double, B As Double) As Double
        If dt < B Then Return 2 * Lambda / (Math.PI * B + dt) * Math.Log(Math.PI * B / dt + 1)
        Return Lambda / (0.457 * B + dt)
    End Function

    Public Function Clone() As ClsControTerra
        Return CType(MemberwiseClone(), ClsControTerra)
    End Function
End Class
