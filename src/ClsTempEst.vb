''' <summary>
''' Verifica inerziale estiva di una struttura verso l'esterno, nel giorno di progetto estivo di
''' prog.clima: temperatura della superficie esterna ora per ora e temperatura attenuata dalla
''' struttura (fattore di attenuazione e sfasamento estivi, UNI EN ISO 13786). Impostare Orient,
''' Alpha o Birr ricalcola TsupEst e TsupInt.
''' </summary>
Public Class ClsTempEst
    ''' <summary>Fattore di attenuazione e sfasamento [h] estivi della struttura.</summary>
    Public Fa, Phi As Double
    ''' <summary>Ore 1..24: temperatura superficiale esterna e temperatura attenuata [°C].</summary>
    Public TsupEst(24), TsupInt(24) As Double
    Private mOrient As Integer
    Private mAlpha As Double = 0.6
    Private mBirr As Byte = 1
    Private Rse As Double

    ''' <summary>Orient parte dall'esposizione della parete; copertura e solaio sono orizzontali.</summary>
    Public Sub New(parete As ClsParetePan)
        Fa = parete.ParInerz.FaEst
        Phi = parete.ParInerz.PhiEst
        Rse = parete.RseEst
        mOrient = Math.Max(parete.Orient, 0)
        Calcola()
    End Sub

    ''' <summary>0 orizzontale, 1..8 S, SE, E, NE, N, NO, O, SO: la colonna di prog.clima.Irrg.</summary>
    Public Property Orient As Integer
        Get
            Return mOrient
        End Get
        Set(value As Integer)
            mOrient = value
            Calcola()
        End Set
    End Property

    ''' <summary>Fattore di assorbimento solare della superficie esterna (chiaro 0.3, medio 0.6, scuro 0.9).</summary>
    Public Property Alpha As Double
        Get
            Return mAlpha
        End Get
        Set(value As Double)
            mAlpha = value
            Calcola()
        End Set
    End Property

    ''' <summary>1 con l'irraggiamento solare, 0 senza.</summary>
    Public Property Birr As Byte
        Get
            Return mBirr
        End Get
        Set(value As Byte)
            mBirr = value
            Calcola()
        End Set
    End Property

    ''' <summary>
    ''' TsupEst è la temperatura aria-sole θe + α·I·Rse; TsupInt la media giornaliera di TsupEst più
    ''' Fa volte lo scostamento dalla media di Phi ore prima (interpolato fra le ore, giorno periodico).
    ''' </summary>
    Private Sub Calcola()
        Dim media As Double = 0
        For h As Integer = 1 To 24
            TsupEst(h) = prog.clima.TempOraEst(h) + mAlpha * mBirr * prog.clima.Irrg(h, mOrient) * Rse
            media += TsupEst(h) / 24
        Next
        For h As Integer = 1 To 24
            Dim t As Double = h - Phi
            t -= 24 * Math.Floor((t - 1) / 24)
            Dim i As Integer = Int(t)
            TsupInt(h) = media + Fa * (Interp(t, i, i + 1, TsupEst(i), TsupEst(If(i = 24, 1, i + 1))) - media)
        Next
    End Sub
End Class
