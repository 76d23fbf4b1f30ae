Imports System.Collections.ObjectModel
Imports System.Data.OleDb

''' <summary>
''' Una struttura (parete, copertura, pavimento o solaio): gli strati dall'esterno (indice 0) verso
''' l'interno, le condizioni ai due lati e i risultati. prog.pareti le contiene; IDpar = posizione + 1.
''' </summary>
Public Class ClsParetePan
    Public descr As String = ""
    Public materiali As New Collection(Of ClsMateriale)
    ''' <summary>Lato interno: 0 riscaldato, 1 non riscaldato.</summary>
    Public BsupI As Integer
    Private mOrient As Integer = 1
    Private mBsupE As Integer = 4
    ''' <summary>
    ''' Resistenze superficiali [m²K/W], estive con Est. Cambiare Orient o BsupE le riporta ai valori
    ''' della norma; quelle invernali si possono poi modificare.
    ''' </summary>
    Public Rsi, Rse, RsiEst, RseEst As Double
    ''' <summary>Trasmittanza invernale ed estiva [W/m²K], spessore [m], capacità termica totale [kJ/m²K].</summary>
    Public U, Uest, Spess, Chi As Double
    ''' <summary>Massa superficiale e massa superficiale esclusi gli intonaci (cat INT) [kg/m²].</summary>
    Public MassaSup, MassaSupInt As Double
    ''' <summary>Numero (da 1) dello strato d'aria fortemente ventilato, 0 se non c'è: gli strati più esterni non contano.</summary>
    Public Bvent As Integer
    Public ParInerz As New ClsParamInerz
    ''' <summary>Condizioni interne e verifiche superficiali della struttura; non è mai Nothing.</summary>
    Public CondSup As ClsCondSup
    ''' <summary>Esiti scritti dalle verifiche: condensa interstiziale 0/1/2, muffa 1 = non verificata, strato bagnato (da 1), mesi del diagramma di Glaser (1..12).</summary>
    Public bCond As Byte
    Public BmuffaSup As Byte
    Public indBagnato As Integer
    Public bGrafMese(12) As Byte

    ''' <summary>Una struttura nuova segue le condizioni interne del progetto.</summary>
    Public Sub New(clima As ClsClima)
        CondSup = prog.condInt.Clone()
        AggRes()
    End Sub

    ''' <summary>1..8 parete esposta a S, SE, E, NE, N, NO, O, SO (ZenvozoUtil.Orient); 0 soffitto o copertura; -1 pavimento; -2 solaio interno.</summary>
    Public Property Orient As Integer
        Get
            Return mOrient
        End Get
        Set(value As Integer)
            If value = mOrient Then Exit Property
            mOrient = value
            AggRes()
        End Set
    End Property

    ''' <summary>Lato esterno: 0 riscaldato, 1 non riscaldato, 2 terreno, 3 vespaio aerato, 4 esterno.</summary>
    Public Property BsupE As Integer
        Get
            Return mBsupE
        End Get
        Set(value As Integer)
            If value = mBsupE Then Exit Property
            mBsupE = value
            AggRes()
        End Set
    End Property

    ''' <summary>Trasmittanza periodica con cui si verificano i limiti (valori invernali di ParInerz).</summary>
    Public ReadOnly Property Yie As Double
        Get
            Return ParInerz.Yie
        End Get
    End Property

    ''' <summary>
    ''' Resistenze superficiali di UNI EN ISO 6946 (prospetto 7): 0.10 flusso ascendente (soffitto),
    ''' 0.13 orizzontale (pareti, e il solaio interno dove il flusso è nullo), 0.17 discendente
    ''' (pavimento); d'estate il flusso di soffitti e pavimenti si inverte. Rse è 0.04 verso
    ''' l'esterno e il terreno (UNI EN ISO 13370 la comprende nello spessore equivalente), mentre
    ''' verso un altro ambiente o un vespaio vale quanto Rsi.
    ''' </summary>
    Private Sub AggRes()
        Rsi = RsFlusso(mOrient)
        RsiEst = RsFlusso(If(mOrient < 1, -1 - mOrient, mOrient))
        If mBsupE = 2 Or mBsupE = 4 Then
            Rse = 0.04
            RseEst = 0.04
        Else
            Rse = Rsi
            RseEst = RsiEst
        End If
    End Sub

    Private Shared Function RsFlusso(ori As Integer) As Double
        Select Case ori
            Case 0 : Return 0.1
            Case -1 : Return 0.17
            Case Else : Return 0.13
        End Select
    End Function

    ''' <summary>Resistenza invernale o estiva di uno strato; lo strato debolmente ventilato conta con resDebVent.</summary>
    Private Shared Function RStrato(m As ClsMateriale, bEst As Boolean) As Double
        If m.cat = "INA" And m.Vent = 1 Then Return If(bEst, m.resDebVentEst, m.resDebVent)
        If bEst And (m.cat = "INA" Or m.cat = "LZR") Then Return m.ResEst
        Return m.Res
    End Function

    ''' <summary>
    ''' Trasmittanza secondo UNI EN ISO 6946. Uno strato d'aria fortemente ventilato (Vent 2) esclude
    ''' sé stesso come strato e gli strati più esterni: la sua resistenza (ClsMateriale, 1/(hc + ε hr0)
    ''' dell'appendice A) prende il posto di Rse, cioè una resistenza superficiale d'aria ferma come Rsi.
    ''' Per uno strato debolmente ventilato (Vent 1, area delle aperture Av fra 500 e 1500) la norma
    ''' pesa le resistenze totali R = (1500 - Av)/1000 Ru + (Av - 500)/1000 Rv, con lo strato non
    ''' ventilato (Ru) e fortemente ventilato (Rv); resDebVent è la resistenza equivalente dello
    ''' strato che dà quel totale. Qui si calcolano anche le verifiche superficiali (CondSup).
    ''' </summary>
    Public Sub CalcU()
        Dim Rprec, RprecEst As Double ' resistenze degli strati più esterni
        Spess = 0
        Chi = 0
        Bvent = 0
        For i As Integer = 1 To materiali.Count
            Dim m As ClsMateriale = materiali(i - 1)
            Spess += m.Spess
            Chi += m.Chi
            If m.cat = "INA" And m.Vent = 2 Then Bvent = i
            If m.cat = "INA" And m.Vent = 1 Then
                Dim v As ClsMateriale = m.Clone()
                v.Vent = 2
                Dim fv As Double = (m.areaVent - 500) / 1000
                m.resDebVent = (1 - fv) * m.Res + fv * (v.Res - Rse - Rprec)
                m.resDebVentEst = (1 - fv) * m.ResEst + fv * (v.ResEst - RseEst - RprecEst)
                ' Il setter ricostruisce la matrice dello strato con resDebVent.
                m.Vent = 1
            End If
            Rprec += RStrato(m, False)
            RprecEst += RStrato(m, True)
        Next
        If materiali.Count = 0 Then
            U = 0
            Uest = 0
        Else
            Dim R As Double = Rsi
            Dim REst As Double = RsiEst
            If Bvent = 0 Then
                R += Rse
                REst += RseEst
            End If
            For i As Integer = Math.Max(Bvent, 1) To materiali.Count
                R += RStrato(materiali(i - 1), False)
                REst += RStrato(materiali(i - 1), True)
            Next
            U = 1 / R
            Uest = 1 / REst
        End If
        CondSup.Calcola(BsupE)
        ' Rischio di muffa con la regola della relazione: non verificata se la resistenza minima
        ' supera quella della struttura, 1/U, o è negativa (fattore richiesto oltre 1).
        BmuffaSup = If(CondSup.ResMin80 > 1 / U Or CondSup.ResMin80 < 0, 1, 0)
        ' Condensa interstiziale (bCond), che l'elenco delle strutture mostra.
        Dim vap As New ClsGlaser(Me) : vap.CalcCond()
    End Sub

    Public Sub CalcMassaSup()
        MassaSup = materiali.Sum(Function(m) m.MassaSup)
        MassaSupInt = materiali.Where(Function(m) m.cat <> "INT").Sum(Function(m) m.MassaSup)
    End Sub

    ''' <summary>
    ''' Parametri dinamici (UNI EN ISO 13786), invernali e estivi, dopo CalcU. Con uno strato
    ''' fortemente ventilato contano, come per U, solo gli strati da quello verso l'interno.
    ''' </summary>
    Public Sub CalcF()
        Dim strati As Collection(Of ClsMateriale) = materiali
        Dim rs As Double = Rse
        Dim rsEst As Double = RseEst
        If Bvent > 0 Then
            strati = New Collection(Of ClsMateriale)(materiali.Skip(Bvent - 1).ToList)
            rs = 0
            rsEst = 0
        End If
        ParInerz.CalcF(strati, U, Rsi, rs, 0)
        ParInerz.CalcF(strati, Uest, RsiEst, rsEst, 1)
    End Sub

    ''' <summary>Copia completa: strati, condizioni e risultati, ricalcolati sulla copia.</summary>
    Public Function Clone() As ClsParetePan
        Dim p As ClsParetePan = CType(MemberwiseClone(), ClsParetePan)
        p.materiali = New Collection(Of ClsMateriale)(materiali.Select(Function(m) m.Clone()).ToList)
        p.CondSup = CondSup.Clone()
        p.ParInerz = New ClsParamInerz
        p.bGrafMese = CType(bGrafMese.Clone(), Byte())
        p.CalcU()
        p.CalcF()
        Return p
    End Function

    ''' <summary>
    ''' Colonne (con il tipo) delle due tabelle, dopo la chiave campoID: in tabPareti i dati della
    ''' struttura e del contatto con il terreno (CondSup.controTerra); in tabMat uno strato per riga,
    ''' nr = posizione da 0 (esterno), C in J/kgK, la curva sd (Mu = -1) come "ur sd;ur sd;...".
    ''' </summary>
    Private Const ColPareti As String = "descr TEXT, orient INTEGER, bSupE TINYINT, bSupI TINYINT, Rsi DOUBLE, Rse DOUBLE, indBagnato INTEGER, area DOUBLE, perim DOUBLE, spessT DOUBLE, lambdaT DOUBLE, prof DOUBLE, hVesp DOUBLE, Uw DOUBLE, areaAp DOUBLE, vVento DOUBLE, fw DOUBLE, Umuro DOUBLE, Upav DOUBLE, UpavSosp DOUBLE"
    Private Const ColMat As String = "nr INTEGER, cat VARCHAR(3), ID INTEGER, descr TEXT, descrMulti TEXT, bUte TINYINT, spess DOUBLE, rho DOUBLE, lambda DOUBLE, C DOUBLE, mu DOUBLE, orient INTEGER, epsEst DOUBLE, epsInt DOUBLE, vent TINYINT, areaVent DOUBLE, sdvar TEXT"

    ''' <summary>INSERT di campoID e delle colonne col, con un parametro posizionale ciascuna.</summary>
    Private Shared Function Inserisci(tab As String, campoID As String, col As String) As String
        Dim nomi() As String = col.Split(","c).Select(Function(c) c.Trim.Split(" "c)(0)).ToArray
        Return "INSERT INTO " & tab & " (" & campoID & ", " & String.Join(", ", nomi) & ") VALUES (?" & String.Concat(Enumerable.Repeat(", ?", nomi.Length)) & ")"
    End Function

    ''' <summary>
    ''' Scrive la struttura con la chiave ID, al posto di quella salvata prima con la stessa chiave, e
    ''' i suoi strati; nel file di progetto, che ha la tabella condInt, anche la sua riga di CondSup.
    ''' x e flag non servono.
    ''' </summary>
    Public Sub Salva(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, ID As Integer, x As String, flag As Integer)
        Dim cmd As New OleDbCommand("", cnn)
        ImpostaComando(cmd, "DELETE FROM " & tabPareti & " WHERE " & campoID & " = ?", ID)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "DELETE FROM " & tabMat & " WHERE " & campoID & " = ?"
        cmd.ExecuteNonQuery()
        With CondSup.controTerra
            ImpostaComando(cmd, Inserisci(tabPareti, campoID, ColPareti), ID, descr, Orient, BsupE, BsupI, Rsi, Rse, indBagnato,
                           .Area, .Perim, .Spess, .Lambda, .Prof, .Hvesp, .Uw, .AreaAp, .Vvento, .Fw, .Umuro, .Upav, .UpavSosp)
            cmd.ExecuteNonQuery()
        End With
        Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        For i As Integer = 0 To materiali.Count - 1
            Dim m As ClsMateriale = materiali(i)
            Dim curva As String = ""
            If m.Mu = -1 AndAlso m.ur IsNot Nothing Then
                curva = String.Join(";", m.ur.Select(Function(u, k) u.ToString("R", inv) & " " & m.sd(k).ToString("R", inv)))
            End If
            ImpostaComando(cmd, Inserisci(tabMat, campoID, ColMat), ID, i, m.cat, m.ID, m.descr, m.descrMulti, m.bUte, m.Spess, m.Rho, m.Lambda, m.C, m.Mu,
                           m.Orient, m.EpsEst, m.EpsInt, m.Vent, m.areaVent, curva)
            cmd.ExecuteNonQuery()
        Next
        Try
            CondSup.Salva(cnn, ID)
        Catch ex As Exception
            ' L'archivio dell'utente non ha condInt: la struttura che se ne riprende segue le
            ' condizioni interne del progetto.
        End Try
    End Sub

    ''' <summary>
    ''' Legge la struttura ID e i suoi strati come Salva li ha scritti e ne calcola i risultati. Le
    ''' condizioni interne (condInt) le legge ApriProg.
    ''' </summary>
    Public Sub Apri(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, ID As Integer, x As String)
        Dim cmd As New OleDbCommand("SELECT * FROM " & tabPareti & " WHERE " & campoID & " = ?", cnn)
        cmd.Parameters.AddWithValue("", ID)
        Dim rst As OleDbDataReader = cmd.ExecuteReader
        If rst.Read Then
            descr = rst("descr").ToString
            ' Orient e BsupE riportano Rsi e Rse alla norma: i valori scritti vengono dopo.
            Orient = CInt(rst("orient"))
            BsupE = CInt(rst("bSupE"))
            BsupI = CInt(rst("bSupI"))
            Rsi = CDbl(rst("Rsi"))
            Rse = CDbl(rst("Rse"))
            indBagnato = CInt(rst("indBagnato"))
            With CondSup.controTerra
                .Area = CDbl(rst("area"))
                .Perim = CDbl(rst("perim"))
                .Spess = CDbl(rst("spessT"))
                .Lambda = CDbl(rst("lambdaT"))
                .Prof = CDbl(rst("prof"))
                .Hvesp = CDbl(rst("hVesp"))
                .Uw = CDbl(rst("Uw"))
                .AreaAp = CDbl(rst("areaAp"))
                .Vvento = CDbl(rst("vVento"))
                .Fw = CDbl(rst("fw"))
                .Umuro = CDbl(rst("Umuro"))
                ' Come in FrmParete.AggiornaDati la U di pavimento scritta per ultima è quella del lato
                ' esterno: UpavSosp su vespaio (BsupE 3), altrimenti Upav.
                If BsupE = 3 Then .Upav = CDbl(rst("Upav"))
                .UpavSosp = CDbl(rst("UpavSosp"))
                If BsupE <> 3 Then .Upav = CDbl(rst("Upav"))
            End With
        End If
        rst.Close()
        cmd.CommandText = "SELECT * FROM " & tabMat & " WHERE " & campoID & " = ? ORDER BY nr"
        rst = cmd.ExecuteReader
        materiali.Clear()
        Do While rst.Read
            ' Nell'ordine di ClsMateriale.Clone: cat per prima, poi i setter ricalcolano lo strato.
            Dim m As New ClsMateriale With {.cat = rst("cat").ToString}
            m.descr = rst("descr").ToString
            m.descrMulti = rst("descrMulti").ToString
            m.Spess = CDbl(rst("spess"))
            m.Lambda = CDbl(rst("lambda"))
            m.Rho = CDbl(rst("rho"))
            m.C = CDbl(rst("C"))
            m.Mu = CDbl(rst("mu"))
            m.Orient = CInt(rst("orient"))
            m.EpsEst = CDbl(rst("epsEst"))
            m.EpsInt = CDbl(rst("epsInt"))
            m.Vent = CByte(rst("vent"))
            m.areaVent = CDbl(rst("areaVent"))
            m.bUte = CByte(rst("bUte"))
            m.ID = CInt(rst("ID"))
            Dim curva As String = rst("sdvar").ToString
            If curva <> "" Then
                Dim punti() As String = curva.Split(";"c)
                ReDim m.ur(punti.Length - 1)
                ReDim m.sd(punti.Length - 1)
                For k As Integer = 0 To punti.Length - 1
                    m.ur(k) = Double.Parse(punti(k).Split(" "c)(0), Globalization.CultureInfo.InvariantCulture)
                    m.sd(k) = Double.Parse(punti(k).Split(" "c)(1), Globalization.CultureInfo.InvariantCulture)
                Next
            End If
            materiali.Add(m)
        Loop
        rst.Close()
        CalcMassaSup()
        CalcU()
        CalcF()
    End Sub

    ''' <summary>Crea le due tabelle (nell'archivio dell'utente che non le ha ancora).</summary>
    Public Sub CreaTabella(cnn As OleDbConnection, tabPareti As String, tabMat As String, campoID As String, x As String)
        Dim cmd As New OleDbCommand("CREATE TABLE " & tabPareti & " (" & campoID & " INTEGER, " & ColPareti & ")", cnn)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "CREATE TABLE " & tabMat & " (" & campoID & " INTEGER, " & ColMat & ")"
        cmd.ExecuteNonQuery()
    End Sub
End Class
