Imports System.Data.OleDb
Imports System.Math

''' <summary>
''' Clima esterno della località di progetto: dati mensili del capoluogo di riferimento (UNI 10349,
''' edizioni 1994 e 2016) corretti con l'altitudine del comune, gradi giorno, zona climatica e
''' stagione di riscaldamento (DPR 412/93), giorno di progetto estivo. Impostare Sigla, SiglaRif,
''' IDcomune, Alt, IndNorma o IndGG ricalcola tutto ciò che ne dipende.
''' </summary>
Public Class ClsClima
    ''' <summary>
    ''' Medie mensili, indice 1..12 = gennaio..dicembre: temperatura [°C], pressione di vapore [Pa],
    ''' umidità relativa (frazione), velocità del vento [m/s], giorni di riscaldamento del mese
    ''' (> 0 nei mesi della stagione di riscaldamento).
    ''' </summary>
    Public Te(12), Press(12), Urel(12), Vvent(12), risc(12) As Double
    ''' <summary>
    ''' Irradiazione giornaliera media mensile [kWh/m²]: j = 0 orizzontale; verticale 1 Sud, 2 SE-SO,
    ''' 3 E-O, 4 NE-NO, 5 Nord; 6 diffusa orizzontale.
    ''' </summary>
    Public Irr(12, 6) As Double
    ''' <summary>
    ''' Giorno di progetto estivo, ore 1..24: temperatura [°C] e irradianza [W/m²] per j = 0..8
    ''' (Orizz., Sud, SE, Est, NE, Nord, NO, Ovest, SO, come ZenvozoUtil.Orient).
    ''' </summary>
    Public TempOraEst(24) As Double
    Public Irrg(24, 8) As Double

    Public Prov As String = ""
    Public Comune As String = ""
    Public Regione As String = ""
    Public LatGr, LatMin, LongGr, LongMin As Integer
    Public GG As Double
    Public Zc As String = ""
    Public Drisc As Integer
    ''' <summary>Temperatura di progetto invernale, media annuale, media della stagione di
    ''' riscaldamento [°C]; irradianza media del mese di massima insolazione [W/m²].</summary>
    Public Tprog, Tme, TmeRisc, Ims As Double

    Private mSigla As String = ""
    Private mSiglaRif As String = ""
    Private mIDcomune As Integer
    Private mAlt As Double
    Private mIndNorma As Byte = 1
    Private mIndGG As Byte
    ' gradi giorno DPR del comune (o del capoluogo) e gradiente verticale di temperatura [°C/m]
    Private ggDpr, grad As Double
    ' dati del capoluogo di riferimento
    Private altRif, tprogRif, tmaxRif, escRif As Double
    Private teRif(12), pvRif(12), irrRif(12), ventoRif(12) As Double

    ''' <summary>Connessione ai dati climatici (DATI\zenvozo.mdb, aperta da ImpostaDBursa).</summary>
    Public ReadOnly Property ConnCli As OleDbConnection
        Get
            Return conn
        End Get
    End Property

    ''' <summary>
    ''' Sigla della provincia; senza comune valgono i dati del capoluogo. Un'altra provincia
    ''' toglie il comune; la stessa lo lascia (FrmClima la reimposta prima di rileggere il comune).
    ''' </summary>
    Public Property Sigla As String
        Get
            Return mSigla
        End Get
        Set(value As String)
            If value <> mSigla Then mIDcomune = 0 : Comune = ""
            mSigla = value
            Prov = "" : Regione = ""
            Dim reg As OleDbDataReader = Leggi("SELECT * FROM prov WHERE sigla = ?", value)
            If reg.Read() Then
                Prov = reg("prov").ToString
                Regione = reg("regione").ToString
                grad = CDbl(reg("grad"))
                If mIDcomune = 0 Then LeggiLocalita(reg)
            End If
            reg.Close()
            ' la provincia stessa è il riferimento predefinito
            SiglaRif = value
        End Set
    End Property

    ''' <summary>Sigla della provincia di riferimento per i dati climatici.</summary>
    Public Property SiglaRif As String
        Get
            Return mSiglaRif
        End Get
        Set(value As String)
            mSiglaRif = value
            CaricaRif()
        End Set
    End Property

    Public Property IDcomune As Integer
        Get
            Return mIDcomune
        End Get
        Set(value As Integer)
            mIDcomune = value
            Dim reg As OleDbDataReader = Leggi("SELECT * FROM comuni WHERE ID = ?", value)
            If reg.Read() Then
                Comune = reg("comune").ToString
                LeggiLocalita(reg)
            End If
            reg.Close()
            Calcola()
        End Set
    End Property

    ''' <summary>Altitudine della località [m].</summary>
    Public Property Alt As Double
        Get
            Return mAlt
        End Get
        Set(value As Double)
            mAlt = value
            Calcola()
        End Set
    End Property

    ''' <summary>Edizione della UNI 10349: 0 = 1994, 1 = 2016.</summary>
    Public Property IndNorma As Byte
        Get
            Return mIndNorma
        End Get
        Set(value As Byte)
            mIndNorma = value
            CaricaRif()
        End Set
    End Property

    ''' <summary>Gradi giorno: 0 = del DPR 412/93, 1 = calcolati dalle temperature mensili.</summary>
    Public Property IndGG As Byte
        Get
            Return mIndGG
        End Get
        Set(value As Byte)
            mIndGG = value
            Calcola()
        End Set
    End Property

    ''' <summary>Zona climatica dai gradi giorno (DPR 412/93, art. 2).</summary>
    Friend Shared Function ZonaClimatica(gg As Double) As String
        If gg <= 600 Then Return "A"
        If gg <= 900 Then Return "B"
        If gg <= 1400 Then Return "C"
        If gg <= 2100 Then Return "D"
        If gg <= 3000 Then Return "E"
        Return "F"
    End Function

    Private Function Leggi(sql As String, ParamArray valori() As Object) As OleDbDataReader
        Dim cmd As New OleDbCommand(sql, ConnCli)
        For Each v As Object In valori
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd.ExecuteReader()
    End Function

    ' altitudine, gradi giorno e coordinate del comune o del capoluogo
    Private Sub LeggiLocalita(reg As OleDbDataReader)
        mAlt = CDbl(reg("alt"))
        ggDpr = CDbl(reg("gg"))
        LatGr = CInt(reg("latGr")) : LatMin = CInt(reg("latMin"))
        LongGr = CInt(reg("longGr")) : LongMin = CInt(reg("longMin"))
    End Sub

    ' dati del capoluogo di riferimento nell'edizione scelta della norma
    Private Sub CaricaRif()
        Dim norma As Integer = IIf(mIndNorma = 0, 1994, 2016)
        Dim reg As OleDbDataReader = Leggi("SELECT * FROM clima WHERE sigla = ? AND norma = ?", mSiglaRif, norma)
        Do While reg.Read()
            Dim m As Integer = CInt(reg("mese"))
            teRif(m) = CDbl(reg("te")) : pvRif(m) = CDbl(reg("pv"))
            irrRif(m) = CDbl(reg("irr")) : ventoRif(m) = CDbl(reg("vento"))
        Loop
        reg.Close()
        ' altitudine, temperatura di progetto e giorno estivo del capoluogo valgono per entrambe le edizioni
        reg = Leggi("SELECT * FROM prov WHERE sigla = ?", mSiglaRif)
        If reg.Read() Then
            altRif = CDbl(reg("alt")) : tprogRif = CDbl(reg("tprog"))
            tmaxRif = CDbl(reg("tmaxEst")) : escRif = CDbl(reg("escEst"))
        End If
        reg.Close()
        Calcola()
    End Sub

    Private Sub Calcola()
        If mSiglaRif = "" Then Exit Sub
        ' UNI 10349: le temperature del capoluogo di riferimento si portano alla quota della località
        ' con il gradiente verticale; l'umidità relativa resta quella del riferimento
        Dim dt As Double = (mAlt - altRif) * grad
        Dim lat As Double = (LatGr + LatMin / 60) * PI / 180
        Tme = 0
        For m As Integer = 1 To 12
            Te(m) = teRif(m) - dt
            Urel(m) = pvRif(m) / PressSat(teRif(m))
            Press(m) = Urel(m) * PressSat(Te(m))
            Vvent(m) = ventoRif(m)
            Tme += Te(m) / 12
        Next
        Tprog = tprogRif - dt
        IrrMensile(lat)
        GiornoEstivo(lat, tmaxRif - dt)

        ' gradi giorno del DPR 412/93, oppure somma di (20 - Te) sui giorni di riscaldamento della
        ' zona che danno i gradi giorno del DPR
        Stagione(ZonaClimatica(ggDpr))
        Dim ggNorma As Double = 0
        For m As Integer = 1 To 12
            ggNorma += risc(m) * Max(0, 20 - Te(m))
        Next
        GG = IIf(mIndGG = 1, Round(ggNorma), ggDpr)
        Zc = ZonaClimatica(GG)
        Stagione(Zc)
        TmeRisc = 0
        For m As Integer = 1 To 12
            TmeRisc += risc(m) * Te(m) / Drisc
        Next
    End Sub

    ' giorni di riscaldamento di ogni mese nel periodo di legge della zona (DPR 412/93, art. 9); la
    ' zona F, che la legge non limita, ha il periodo convenzionale della UNI/TS 11300-1
    Private Sub Stagione(zona As String)
        Dim mi, gi, mf, gf As Integer
        Select Case zona
            Case "A" : mi = 12 : gi = 1 : mf = 3 : gf = 15
            Case "B" : mi = 12 : gi = 1 : mf = 3 : gf = 31
            Case "C" : mi = 11 : gi = 15 : mf = 3 : gf = 31
            Case "D" : mi = 11 : gi = 1 : mf = 4 : gf = 15
            Case "E" : mi = 10 : gi = 15 : mf = 4 : gf = 15
            Case Else : mi = 10 : gi = 5 : mf = 4 : gf = 22
        End Select
        Drisc = 0
        For m As Integer = 1 To 12
            risc(m) = 0
            If m >= mi Or m <= mf Then
                risc(m) = GiorniMese(m) - IIf(m = mi, gi - 1, 0) - IIf(m = mf, GiorniMese(m) - gf, 0)
            End If
            Drisc += risc(m)
        Next
    End Sub

    ' irradiazione sulle pareti verticali dal dato orizzontale (UNI 8477-1, Liu e Jordan): frazione
    ' diffusa da Kt = H/H0, fattore Rb della diretta, diffusa isotropa, riflessione del suolo 0.2
    Private Sub IrrMensile(lat As Double)
        Dim giorno() As Integer = {0, 17, 47, 75, 105, 135, 162, 198, 228, 258, 288, 318, 344}
        Ims = 0
        For m As Integer = 1 To 12
            Dim dec As Double = Declinazione(giorno(m))
            Dim ws As Double = Acos(-Tan(lat) * Tan(dec))
            ' irradiazione extraterrestre giornaliera [kWh/m²]
            Dim h0 As Double = 24 / PI * 1.367 * (1 + 0.033 * Cos(2 * PI * giorno(m) / 365)) *
                (Cos(lat) * Cos(dec) * Sin(ws) + ws * Sin(lat) * Sin(dec))
            Dim h As Double = irrRif(m)
            Dim kt As Double = h / h0
            Dim hd As Double = h * (1.39 - 4.027 * kt + 5.531 * kt ^ 2 - 3.108 * kt ^ 3)
            Irr(m, 0) = h
            Irr(m, 6) = hd
            ' azimut da sud 0, 45, 90, 135, 180°; Rb sommando sulle ore di sole
            For j As Integer = 1 To 5
                Dim sv As Double = 0, so As Double = 0
                For k As Integer = -49 To 49
                    sv += Max(0, CosIncVert(lat, dec, ws * k / 50, (j - 1) * PI / 4))
                    so += SinAlt(lat, dec, ws * k / 50)
                Next
                Irr(m, j) = (h - hd) * sv / so + hd / 2 + 0.2 * h / 2
            Next
            ' DM 26/06/2015: media mensile dell'irradianza orizzontale = irradiazione del giorno / 24 h
            Ims = Max(Ims, h * 1000 / 24)
        Next
    End Sub

    ' giorno di progetto estivo (21 luglio, cielo sereno): temperature dalla massima e
    ' dall'escursione con la distribuzione oraria ASHRAE; irradianza con il modello di cielo sereno
    ' ASHRAE di luglio (A = 1085 W/m², B = 0.207, C = 0.136), diffusa isotropa, suolo 0.2
    Private Sub GiornoEstivo(lat As Double, tmax As Double)
        Dim fraz() As Double = {0, 0.87, 0.92, 0.96, 0.99, 1, 0.98, 0.93, 0.84, 0.71, 0.56, 0.39, 0.23,
            0.11, 0.03, 0, 0.03, 0.1, 0.21, 0.34, 0.47, 0.58, 0.68, 0.76, 0.82}
        Dim dec As Double = Declinazione(202)
        Array.Clear(Irrg, 0, Irrg.Length)
        For h As Integer = 1 To 24
            TempOraEst(h) = tmax - escRif * fraz(h)
            Dim w As Double = (h - 12) * PI / 12
            Dim sa As Double = SinAlt(lat, dec, w)
            If h >= 5 And h <= 19 And sa > 0 Then
                Dim idn As Double = 1085 * Exp(-0.207 / sa)
                Irrg(h, 0) = idn * (sa + 0.136)
                ' j = 1 Sud, poi 45° verso est a ogni passo (SE, Est, NE, Nord, NO, Ovest, SO)
                For j As Integer = 1 To 8
                    Irrg(h, j) = idn * Max(0, CosIncVert(lat, dec, w, -(j - 1) * PI / 4)) + idn * 0.136 / 2 + 0.2 * Irrg(h, 0) / 2
                Next
            End If
        Next
    End Sub

    ' declinazione solare [rad] del giorno n dell'anno
    Private Shared Function Declinazione(n As Integer) As Double
        Return 23.45 * PI / 180 * Sin(2 * PI * (284 + n) / 365)
    End Function

    ' seno dell'altezza solare all'angolo orario w [rad]
    Private Shared Function SinAlt(lat As Double, dec As Double, w As Double) As Double
        Return Sin(lat) * Sin(dec) + Cos(lat) * Cos(dec) * Cos(w)
    End Function

    ' coseno dell'angolo d'incidenza su una superficie verticale di azimut psi (0 sud, + ovest)
    Private Shared Function CosIncVert(lat As Double, dec As Double, w As Double, psi As Double) As Double
        Return Cos(psi) * (Cos(dec) * Sin(lat) * Cos(w) - Sin(dec) * Cos(lat)) + Cos(dec) * Sin(psi) * Sin(w)
    End Function
End Class
