Imports System.Data.OleDb

''' <summary>
''' Condizioni climatiche interne e verifica della condensa superficiale e del rischio di muffa
''' secondo UNI EN ISO 13788. È sia prog.condInt (tutto il progetto, IDpar 0) sia la CondSup di ogni
''' struttura. I vettori mensili vanno da 1 (gennaio) a 12 (dicembre); le umidità relative sono
''' frazioni.
''' </summary>
Public Class ClsCondSup

    ''' <summary>Classi di umidità interna, UNI EN ISO 13788 appendice A; IndClass è l'indice (0 = classe 1).</summary>
    Public Shared ReadOnly Classi() As String = {
        "1 - Edifici non occupati, magazzini di materiali secchi",
        "2 - Uffici, abitazioni con normale occupazione e ventilazione",
        "3 - Edifici con occupazione non nota",
        "4 - Palestre, cucine, mense",
        "5 - Edifici speciali: lavanderie, birrerie, piscine"}

    ''' <summary>Ambienti non riscaldati e fattori btr di UNI/TS 11300-1; TipoAmbNrisc è l'indice.</summary>
    Public Shared ReadOnly AmbNrisc() As String = {
        "Ambiente con una parete esterna",
        "Ambiente senza serramenti esterni e con almeno due pareti esterne",
        "Ambiente con serramenti esterni e almeno due pareti esterne (autorimesse)",
        "Ambiente con tre pareti esterne (vani scala esterni)",
        "Piano interrato o seminterrato senza finestre",
        "Piano interrato o seminterrato con finestre",
        "Sottotetto molto ventilato, senza rivestimento",
        "Altro sottotetto non isolato",
        "Sottotetto isolato",
        "Area interna di circolazione senza muri esterni",
        "Area interna di circolazione liberamente ventilata"}
    Private Shared ReadOnly BtrAmb() As Double = {0.4, 0.5, 0.6, 0.8, 0.5, 0.8, 1.0, 0.9, 0.7, 0.0, 1.0}

    ' Resistenza superficiale interna per la verifica (UNI EN ISO 13788) e costante del vapore [J/(kg K)]
    Private Const Rsi As Double = 0.25
    Private Const Rv As Double = 462

    ''' <summary>1 = la struttura segue le condizioni interne del progetto (prog.condInt).</summary>
    Public bDefault As Byte = 1
    ''' <summary>Umidità interna da: 0 classi di umidità, 1 temperatura e umidità relativa costanti, 2 produzione di vapore.</summary>
    Public TipoCalcSup As Byte = 1
    Public IndClass As Byte
    Public Tint As Double = 20
    ''' <summary>Umidità relativa interna [%].</summary>
    Public PhiI As Double = 65
    ''' <summary>Produzione di vapore [kg/h] e volume dell'ambiente [m³].</summary>
    Public G As Double = 0.25
    Public Vol As Double
    ''' <summary>
    ''' Ricambi d'aria [1/h]: con Nconst = 1 vale RicAria tutto l'anno, altrimenti RicAria1 nei mesi
    ''' di riscaldamento e RicAria0 negli altri.
    ''' </summary>
    Public Nconst As Byte = 1
    Public RicAria As Double = 0.3
    Public RicAria0 As Double = 0.3
    Public RicAria1 As Double = 0.3
    ''' <summary>Fattore btr dell'ambiente non riscaldato confinante.</summary>
    Public Btr As Double
    Public controTerra As New ClsControTerra

    Public Te(12), Pe(12), URe(12), Ti(12), Pi(12), URi(12) As Double
    Public TsupMin100(12), TsupMin80(12), FattTemp100(12), FattTemp80(12) As Double
    ''' <summary>Mese critico (0 = nessuno), il suo fattore di temperatura e la resistenza minima della struttura.</summary>
    Public IndMese100, IndMese80 As Integer
    Public FrsiMax100, FrsiMax80, ResMin100, ResMin80 As Double

    Private ReadOnly clima As ClsClima
    Private mTipoAmbNrisc As Byte

    Public Sub New(clima As ClsClima)
        Me.clima = clima
        TipoAmbNrisc = 0
    End Sub

    ''' <summary>Tipo di ambiente non riscaldato; impostarlo porta Btr al valore di UNI/TS 11300-1.</summary>
    Public Property TipoAmbNrisc As Byte
        Get
            Return mTipoAmbNrisc
        End Get
        Set(value As Byte)
            mTipoAmbNrisc = value
            Btr = BtrAmb(value)
        End Set
    End Property

    ''' <summary>
    ''' Calcola le condizioni mensili e le verifiche superficiali dal clima del progetto. bSupE è il lato
    ''' esterno della struttura: 4 esterno e 3 vespaio aerato (aria esterna); 1 ambiente non riscaldato
    ''' (temperatura da Btr, pressione di vapore esterna); 2 terreno (temperatura media annua esterna,
    ''' aria satura); 0 ambiente riscaldato (le stesse condizioni interne, nessuna verifica).
    ''' </summary>
    Public Sub Calcola(Optional bSupE As Integer = 4)
        If bDefault = 1 AndAlso prog.condInt IsNot Me Then CopiaDati(prog.condInt)
        Dim teAnno As Double = 0
        For m As Integer = 1 To 12
            teAnno += clima.Te(m) / 12
        Next

        For m As Integer = 1 To 12
            Dim te0 As Double = clima.Te(m)
            Dim pe0 As Double = clima.Press(m)
            ' Fuori dalla stagione di riscaldamento l'ambiente non resta più freddo dell'esterno.
            Ti(m) = Math.Max(Tint, te0)
            Select Case TipoCalcSup
                Case 0
                    ' Sovrappressione di vapore della classe: 270 Pa per classe fino a 0 °C esterni, nulla
                    ' da 20 °C; 1.10 è il margine di sicurezza della norma.
                    Dim dp As Double = 270 * (IndClass + 1) * Math.Min(1, Math.Max(0, (20 - te0) / 20))
                    Pi(m) = pe0 + 1.1 * dp
                Case 2
                    Dim n As Double = RicAria
                    If Nconst <> 1 Then n = If(clima.risc(m) > 0, RicAria1, RicAria0)
                    ' Δv = G / (n V) [kg/m³], Δp = Δv Rv (Ti + Te) / 2 con le temperature in kelvin
                    Dim dv As Double = If(n * Vol > 0, G / (n * Vol), 0)
                    Pi(m) = pe0 + 1.1 * dv * Rv * ((Ti(m) + te0) / 2 + 273.15)
                Case Else
                    Pi(m) = PhiI / 100 * PressSat(Ti(m))
            End Select
            URi(m) = Pi(m) / PressSat(Ti(m))

            Select Case bSupE
                Case 0
                    Te(m) = Ti(m)
                    Pe(m) = Pi(m)
                Case 1
                    Te(m) = Ti(m) - Btr * (Ti(m) - te0)
                    Pe(m) = pe0
                Case 2
                    Te(m) = teAnno
                    Pe(m) = PressSat(teAnno)
                Case Else
                    Te(m) = te0
                    Pe(m) = pe0
            End Select
            URe(m) = Pe(m) / PressSat(Te(m))

            ' Temperature superficiali minime: umidità relativa superficiale 100 % (condensa) e 80 % (muffa)
            TsupMin100(m) = InvPressSat(Pi(m))
            TsupMin80(m) = InvPressSat(Pi(m) / 0.8)
            ' Fattori richiesti nei soli mesi di riscaldamento, fra i quali si cerca il mese critico.
            If clima.risc(m) > 0 AndAlso Ti(m) > Te(m) Then
                FattTemp100(m) = (TsupMin100(m) - Te(m)) / (Ti(m) - Te(m))
                FattTemp80(m) = (TsupMin80(m) - Te(m)) / (Ti(m) - Te(m))
            Else
                FattTemp100(m) = 0
                FattTemp80(m) = 0
            End If
        Next

        MeseCritico(FattTemp100, IndMese100, FrsiMax100, ResMin100)
        MeseCritico(FattTemp80, IndMese80, FrsiMax80, ResMin80)
    End Sub

    ''' <summary>
    ''' Il mese critico è quello con il fattore richiesto più alto, se positivo.
    ''' Da fRsi = 1 - Rsi / R la resistenza minima è Rsi / (1 - fRsi): negativa se fRsi supera 1.
    ''' </summary>
    Private Sub MeseCritico(f() As Double, ByRef indMese As Integer, ByRef fMax As Double, ByRef resMin As Double)
        indMese = 0
        fMax = 0
        resMin = 0
        For m As Integer = 1 To 12
            If f(m) > fMax Then
                indMese = m
                fMax = f(m)
            End If
        Next
        If indMese > 0 Then resMin = Rsi / (1 - fMax)
    End Sub

    Private Sub CopiaDati(c As ClsCondSup)
        TipoCalcSup = c.TipoCalcSup
        IndClass = c.IndClass
        Tint = c.Tint
        PhiI = c.PhiI
        G = c.G
        Vol = c.Vol
        Nconst = c.Nconst
        RicAria = c.RicAria
        RicAria0 = c.RicAria0
        RicAria1 = c.RicAria1
        mTipoAmbNrisc = c.TipoAmbNrisc
        Btr = c.Btr
    End Sub

    Public Function Clone() As ClsCondSup
        Dim c As ClsCondSup = CType(MemberwiseClone(), ClsCondSup)
        c.controTerra = controTerra.Clone()
        c.Te = Te.Clone
        c.Pe = Pe.Clone
        c.URe = URe.Clone
        c.Ti = Ti.Clone
        c.Pi = Pi.Clone
        c.URi = URi.Clone
        c.TsupMin100 = TsupMin100.Clone
        c.TsupMin80 = TsupMin80.Clone
        c.FattTemp100 = FattTemp100.Clone
        c.FattTemp80 = FattTemp80.Clone
        Return c
    End Function

    ''' <summary>Scrive (o riscrive) la riga di condInt della struttura IDpar; 0 = il progetto.</summary>
    Public Sub Salva(cnn As OleDbConnection, IDpar As Integer)
        Dim cmd As New OleDbCommand("DELETE FROM condInt WHERE IDpar = ?", cnn)
        cmd.Parameters.AddWithValue("IDpar", IDpar)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "INSERT INTO condInt (IDpar, bDefault, tipoCondInt, indClass, Tint, PhiI, prodVap, vol, nCost, ricAria, ricAria0, ricAria1, tipoAmbNrisc, btr) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        For Each v As Object In {bDefault, TipoCalcSup, IndClass, Tint, PhiI, G, Vol, Nconst, RicAria, RicAria0, RicAria1, TipoAmbNrisc, Btr}
            cmd.Parameters.AddWithValue("", v)
        Next
        cmd.ExecuteNonQuery()
    End Sub
End Class
