''' <summary>
''' Reads and writes a project database through OleDb. Apri opens the project file, falling back to
''' a temporary copy if it cannot be opened in place, and ApriProg fills the global prog from the
''' prog, anagr, pareti and condInt tables. Salva copies a template database to a temp file, writes
''' prog into it through SalvaProg, then copies the result over sFile. Materials go through
''' SalvaMateriale and ApriMateriale, and walls are archived to connUte through SalvaArch and
''' SalvaParArch. Many writers try an UPDATE or INSERT first and, on failure, create the missing
''' table or column and retry, so older databases gain columns as they are written.
''' </summary>
Module modIO
    ''' <summary>
    ''' Base folder of the application; Salva copies its PROG template database from here.
    ''' </summary>
    Public percorsoAppl As String
    Public percorsoUte As String
    ''' <summary>
    ''' Apri opens this path and Salva writes to it. Salva asks for a path with a dialog when it is
    ''' empty, and after a failed overwrite it replaces the path with a timestamped name.
    ''' </summary>
    Public sFile As String 'prog pridavex corrente
    ''' <summary>
    ''' SalvaParArch and CreaTabMatAziende run their commands on this connection directly, so it
    ''' must already be open when they are called.
    ''' </summary>
    Public connUte As New OleDb.OleDbConnection 'riferimento al database utente
    Public conn As New OleDb.OleDbConnection
    ''' <summary>
    ''' Selects the connection string format built by StringaConn; both callers here pass OleDb.
    ''' </summary>
    Public Enum TipoConn
        OleDb = 1
        Sqlite = 2
    End Enum

#Region "Materiali"
    ''' <summary>
    ''' Creates materiali with nr and rigDin already present, while azienda is added later by
    ''' SalvaMateriale. Any error, such as the table already existing, is swallowed, so callers see
    ''' a failure only when their retry fails.
    ''' </summary>
    Public Sub CreaTabMateriali(ByRef cnn As OleDb.OleDbConnection)
        Dim st As String = "CREATE TABLE materiali("
        st += "ID int DEFAULT 0,"
        st += "nr int DEFAULT 0,"
        st += "cat varchar(3),"
        st += "descr varchar(255),"
        st += "spess double DEFAULT 0,"
        st += "rho double DEFAULT 0,"
        st += "lambda double DEFAULT 0,"
        st += "c double DEFAULT 0,"
        st += "mu double DEFAULT 0,"
        st += "lambdaD Double DEFAULT 0,"
        st += "tipo Integer DEFAULT 0,"
        st += "Tprog Double DEFAULT 0,"
        st += "fT Double DEFAULT 0,"
        st += "W100 Double DEFAULT 0,"
        st += "URrif Double DEFAULT 0,"
        st += "Wrif Double DEFAULT 0,"
        st += "fw Double DEFAULT 0,"
        st += "URprog Double DEFAULT 0,"
        st += "rigDin Double DEFAULT 0)"
        Try
            Dim cmd0 As New OleDb.OleDbCommand(st, cnn)
            cmd0.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Reuses one command for a new statement: the text is replaced and the values are bound in
    ''' order to the positional ? markers, because OleDb matches them by position and the "?" names
    ''' are ignored.
    ''' </summary>
    Friend Sub ImpostaComando(cmd As OleDb.OleDbCommand, sql As String, ParamArray valori() As Object)
        cmd.CommandText = sql
        ' Without clearing, parameters left from the previous statement would stay in front and
        ' shift every binding.
        cmd.Parameters.Clear()
        For Each v As Object In valori
            ' A Nothing value is bound as an empty string, so no marker is left without a value.
            cmd.Parameters.AddWithValue("?", If(v, CObj("")))
        Next
    End Sub
    'salva materiale in database utente oppure in prog.ursa
    Public Sub SalvaMateriale(ByRef cnn As OleDb.OleDbConnection, ByRef mat As ClsMateriale, ID As Integer, Optional nr As Integer = 0)
        ' The base row is inserted first. The azienda, nr and rigDin columns are then written by
        ' separate UPDATEs keyed on ID and cat, so each can add its own column on an older table
        ' without losing the insert.
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        With mat
            Try
                'in access create CONSTRAINT chiave PRIMARY KEY (ID, nr, cat),
                ImpostaComando(cmd, "INSERT INTO materiali (ID,cat,descr,spess,rho,lambda,mu,C) VALUES (" & ID & ",?, ?," & VirgPunto(.Spess.ToString) & "," & VirgPunto(.Rho.ToString) & "," & VirgPunto(.Lambda.ToString) & "," & VirgPunto(.Mu.ToString) & "," & VirgPunto((.C / CalToJ).ToString) & ")", .cat, .descr)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Dim msg As String = ex.Message
                ' The retry happens only when the message matches *no such table*. Any other
                ' insert error is dropped, and the UPDATEs below still run on whatever rows exist.
                If msg Like "*no such table*" Then
                    CreaTabMateriali(cnn)
                    ImpostaComando(cmd, "INSERT INTO materiali (ID,cat,descr,spess,rho,lambda,mu,C) VALUES (" & ID & ",?, ?," & VirgPunto(.Spess.ToString) & "," & VirgPunto(.Rho.ToString) & "," & VirgPunto(.Lambda.ToString) & "," & VirgPunto(.Mu.ToString) & "," & VirgPunto((.C / CalToJ).ToString) & ")", .cat, .descr)
                    cmd.ExecuteNonQuery()
                End If
            End Try
            ' An empty azienda skips this block, so the column is added only once some material
            ' carries a value.
            If .azienda <> "" Then
                Try
                    ImpostaComando(cmd, "UPDATE materiali SET azienda=? WHERE ID=" & ID & " AND cat=?", .azienda, mat.cat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' A failed UPDATE is treated as a missing column. The column is added with
                    ' default 'UTE', the rows of this ID and cat are set to 'UTE' and then to the
                    ' real value, and any error in these steps is ignored.
                    Try
                        ImpostaComando(cmd, "ALTER TABLE materiali ADD azienda VARCHAR(255) DEFAULT 'UTE'")
                        cmd.ExecuteNonQuery()
                        ImpostaComando(cmd, "UPDATE materiali SET azienda='UTE' WHERE ID=" & ID & " AND cat=?", mat.cat)
                        cmd.ExecuteNonQuery()
                        ImpostaComando(cmd, "UPDATE materiali SET azienda=? WHERE ID=" & ID & " AND cat=?", .azienda, mat.cat)
                        cmd.ExecuteNonQuery()
                    Catch ex1 As Exception

                    End Try
                End Try
            End If
            ' With nr = 0 nothing is written. The nr=0 filter tags only rows not yet numbered.
            ' Example: saving layers 1 and 2 with the same ID and cat inserts a row and sets it to
            ' 1, then inserts another row and sets only that one to 2.
            If nr <> 0 Then
                Try
                    ImpostaComando(cmd, "UPDATE materiali SET nr=" & nr & " WHERE ID=" & ID & " AND cat=? AND nr=0", mat.cat)
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    ' Runs when nr is missing: after the column is added every row is reset to 0,
                    ' then the rows of this ID and cat are numbered without the nr=0 filter.
                    ' Errors here are not caught and reach the caller.
                    ImpostaComando(cmd, "ALTER TABLE materiali ADD nr INTEGER DEFAULT 0")
                    cmd.ExecuteNonQuery()
                    ImpostaComando(cmd, "UPDATE materiali SET nr=0")
                    cmd.ExecuteNonQuery()
                    ImpostaComando(cmd, "UPDATE materiali SET nr=" & nr & " WHERE ID=" & ID & " AND cat=?", mat.cat)
                    cmd.ExecuteNonQuery()
                End Try
            End If
            ' rigDin is written for every material. If the UPDATE fails, the column is added and
            ' all rows are set to 0 before this row gets its value, and errors in that step reach
            ' the caller.
            Try
                ImpostaComando(cmd, "UPDATE materiali SET rigDin=" & VirgPunto(.RigDin.ToString) & " WHERE ID=" & ID & " AND cat=?", mat.cat)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ImpostaComando(cmd, "ALTER TABLE materiali ADD rigDin DOUBLE DEFAULT 0")
                cmd.ExecuteNonQuery()
                ImpostaComando(cmd, "UPDATE materiali SET rigDin=0")
                cmd.ExecuteNonQuery()
                ImpostaComando(cmd, "UPDATE materiali SET rigDin=" & VirgPunto(.RigDin.ToString) & " WHERE ID=" & ID & " AND cat=?", mat.cat)
                cmd.ExecuteNonQuery()
            End Try

        End With
    End Sub
    'legge tipo materiale e eventualmente anche tutti i multistrati
    Public Function ApriMateriale(cat As String, ID As Integer, ByRef cnn As OleDb.OleDbConnection, Optional norma As String = "", Optional azienda As String = "") As ClsMateriale()
        ' Picks the filter from the optional arguments. With neither norma nor azienda, the query
        ' matches cat and ID. A non-empty azienda takes precedence, ignores cat and orders by nr.
        ' Otherwise cat, norma and ID are matched. Parameters are added in the same order as the ?
        ' markers.
        Dim cmd As New OleDb.OleDbCommand
        Dim sql As String
        If norma = "" And azienda = "" Then
            sql = "SELECT * FROM materiali WHERE cat = ? AND ID = " & ID
            cmd.Parameters.AddWithValue("@cat", If(cat, ""))
        ElseIf azienda <> "" Then
            sql = "SELECT * FROM materiali WHERE  azienda=? AND ID = " & ID & " ORDER BY nr"
            cmd.Parameters.AddWithValue("@azienda", azienda)
        Else
            sql = "SELECT * FROM materiali WHERE cat = ? AND norma=? AND ID = " & ID
            cmd.Parameters.AddWithValue("@cat", If(cat, ""))
            cmd.Parameters.AddWithValue("@norma", norma)
        End If
        cmd.Connection = cnn
        cmd.CommandText = sql
        Dim rst As OleDb.OleDbDataReader
        ' When the query fails, the error is shown and Nothing is returned, so callers must check
        ' for Nothing before indexing.
        Try
            rst = cmd.ExecuteReader()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return Nothing
        End Try

        Dim m As ClsMateriale()
        ' Slot 0 always exists and holds the single material or the head of a multilayer one; a
        ' row with nr > 0 goes to slot nr.
        ReDim m(0)
        m(0) = New ClsMateriale
        Do While rst.Read
            Dim nrMulti As Integer
            Try
                ' A missing or null nr column makes CInt throw, and the row is then treated as nr
                ' 0.
                nrMulti = CInt(rst("nr"))
            Catch ex As Exception
                nrMulti = 0
            End Try

            If nrMulti > 0 Then
                ' Grows the array to at least nrMulti while keeping the existing entries. Example:
                ' rows with nr 2 then nr 1 give a size of 2 after the first, and Max keeps it at 2
                ' for the second.
                ReDim Preserve m(Math.Max(nrMulti, UBound(m)))
                m(nrMulti) = New ClsMateriale
            End If
            'La seguente istruzione serve nel caso in cui caricassi un file dove ho un solo record (nr non definito)
            If nrMulti = -1 Then nrMulti = 0

            m(nrMulti).cat = rst("cat").ToString
            m(nrMulti).descr = rst("descr").ToString
            'La seguente istruzione definisce una variabile di comodo, utilizzata durante il CREAMO.DLL
            If nrMulti > 0 Then m(nrMulti).descrMulti = m(0).descr
            Try
                ' Older tables have no azienda column; the read error is ignored and the field
                ' keeps its default.
                m(nrMulti).azienda = rst("azienda").ToString
            Catch ex As Exception
            End Try

            Try
                m(nrMulti).Spess = CDbl(rst("spess"))
            Catch ex As Exception
                m(nrMulti).Spess = 0
            End Try
            m(nrMulti).Rho = CDbl(rst("rho"))
            ' Reverses the division by CalToJ done in SalvaMateriale.
            m(nrMulti).C = CDbl(rst("C")) * CalToJ
            m(nrMulti).Mu = CDbl(rst("mu"))
            ' For cat INA, lambda is not read. Vent comes from words in descr: 2 for *fortemente*,
            ' 1 for *debolmente* and 0 otherwise, with fortemente checked first.
            If m(nrMulti).cat = "INA" Then
                If m(nrMulti).descr Like "*fortemente*" Then
                    m(nrMulti).Vent = 2
                ElseIf m(nrMulti).descr Like "*debolmente*" Then
                    m(nrMulti).Vent = 1
                Else
                    m(nrMulti).Vent = 0
                End If
            Else
                m(nrMulti).Lambda = CDbl(rst("lambda"))
            End If
            Try
                ' Tables without rigDin leave RigDin at its default.
                m(nrMulti).RigDin = CDbl(rst("rigDin"))
            Catch ex As Exception
            End Try
        Loop

        'chiude materiali
        rst.Close()
        ' Mu = -1 marks a material whose values come from the sdvar table. Every layer is loaded
        ' with the same ID, so each marked layer reads the same sdvar rows.
        For n As Integer = 0 To m.Length - 1
            If m(n).Mu = -1 Then
                ApriSdVar(m(n), ID, cnn)
            End If
        Next
        Return m
    End Function
    ''' <summary>
    ''' Fills mat.ur and mat.sd as parallel arrays, one entry per sdvar row of IDmat, sorted by ur;
    ''' three rows give indices 0 to 2. A failed query or no rows leaves both arrays unchanged.
    ''' </summary>
    Private Sub ApriSdVar(ByRef mat As ClsMateriale, ID As Integer, ByRef cnn As OleDb.OleDbConnection)
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM sdvar WHERE IDmat=" & ID & " ORDER BY ur", cnn)
        Dim rst As OleDb.OleDbDataReader
        Try
            rst = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try
        Dim nrv As Integer
        Do While rst.Read
            ' Each row grows both arrays by one while keeping the earlier entries.
            ReDim Preserve mat.ur(nrv)
            ReDim Preserve mat.sd(nrv)
            mat.ur(nrv) = CDbl(rst("ur"))
            mat.sd(nrv) = CDbl(rst("sd"))
            nrv += 1
        Loop
        rst.Close()
    End Sub
#End Region
#Region "Pareti"
    'Salva la parete corrispondente ad un elemento del progetto.
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="IDprog">ID nel progetto</param>
    ''' <param name="bProg">Se = 1 sovrascrive se già presente
    ''' Se = 0 chiederà conferma
    ''' le ulteriori azioni verranno eseguite senza apnedere conferma (es. nelle sequenze) solo se = -1</param>
    ''' <returns>=-2 se si vuole interrompere il salvataggio
    ''' </returns>
    Public Function SalvaParArch(IDprog As Integer, bProg As Integer) As Integer
        ' IDprog is 1-based, so wall 1 is prog.pareti(0).
        Dim p As ClsParetePan
        p = prog.pareti(IDprog - 1)
        ' Looks for an archived wall with the same description. The description is passed through
        ' Apo2 and trimmed before it is placed inside the quoted LIKE pattern.
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM pareti WHERE descr LIKE '" & Trim(Apo2(p.descr)) & "'", connUte)
        Dim rst As OleDb.OleDbDataReader
        Dim bSal As Integer = bProg
        Try
            rst = cmd.ExecuteReader()
        Catch ex As Exception
            ' An error mentioning pareti makes CreaTabella create the pareti and paretiMat tables,
            ' and the query is repeated. Any other error is shown, and 0 is returned without
            ' saving.
            If ex.Message Like "*pareti*" Then
                p.CreaTabella(connUte, "pareti", "paretiMat", "IDpar", "")
                rst = cmd.ExecuteReader()
            Else
                MessageBox.Show(ex.Message)
                Return 0
            End If
        End Try

        Dim IDpar As Integer
        If rst Is Nothing Then
            IDpar = 1
        ElseIf rst.HasRows Then
            ' With 1 the custom dialog asks, and its result R replaces bSal: 1 overwrites this
            ' one, -1 this one and the following without asking, -2 stops before this one.
            If bProg = 1 Then
                With frmSalvaProgToArch
                    .lblSalva.Text = "Elemento " & p.descr & " già presente. Sovrascrivere?"
                    .ShowDialog()
                    bSal = frmSalvaProgToArch.R
                    .Close()
                    .Dispose()
                End With
                'bloccare l'apertura
                If bSal = -2 Then
                    rst.Close()
                    Return bSal
                End If
            ElseIf bProg = 0 Then
                ' With bProg = 0, a Yes/No box asks. No returns 0 without saving. Yes saves and
                ' returns 1, so the next call in a sequence uses the custom dialog.
                If MessageBox.Show("Elemento " & p.descr & " già presente, sovrascrivere?", "Salva", MessageBoxButtons.YesNo) = DialogResult.No Then
                    rst.Close()
                    bSal = 0
                    Return bSal
                Else
                    bSal = 1
                End If
            End If
            ' The IDpar of the first matching row is reused, so p.Salva rewrites that record
            ' instead of adding a new one.
            rst.Read()
            IDpar = CInt(rst("IDpar"))

            rst.Close()
        Else
            'Per nuovi elementi che via via inserisco, dà un nuovo valore a IDpar = max + 1
            rst.Close()
            ' A new wall gets MAX(IDpar) + 1. On an empty table MAX is null, CInt throws, and 1 is
            ' used.
            cmd.CommandText = "SELECT MAX(IDpar) FROM pareti"
            Try
                IDpar = CInt(cmd.ExecuteScalar) + 1
            Catch ex As Exception
                IDpar = 1
            End Try
            ' A new wall needs no confirmation. With bProg 0 it still returns 1, which moves the
            ' next call to the custom dialog.
            If bProg = 0 Then bSal = 1
        End If
        ' ricostruisce l'elemento. se ID non era presente lo crea
        p.Salva(connUte, "pareti", "paretiMat", "IDpar", IDpar, "", 0)
        ' The returned mode is fed back by SalvaArch as bProg for the next wall.
        Return bSal
    End Function

#End Region
    'Stringa di connessione al db
#Region "Connessione"
    ''' <summary>
    ''' For Sqlite, builds a Data Source and Version=3 string; otherwise builds a Jet 4.0 OLE DB
    ''' provider string. The password clause is appended only for a non-empty psswd. The sFile
    ''' parameter shadows the module field.
    ''' </summary>
    Private Function StringaConn(tc As TipoConn, sFile As String, Optional psswd As String = "") As String
        Dim conn As String = ""
        If tc = TipoConn.Sqlite Then
            conn = "Data Source=" & sFile & ";Version=3;"
            If psswd <> "" Then conn += "Password=" & psswd & ";"
        Else
            conn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sFile & ";"
            If psswd <> "" Then conn += "Jet OLEDB:Database Password=" & psswd & ";"
        End If
        Return conn
    End Function
#End Region
#Region "Progetto"
    Public Sub Apri()
        ' prog is replaced before reading, so ApriProg adds walls to an empty list.
        prog = New ClsProgPan
        'apre il progetto da archivio
        Dim cnn As New OleDb.OleDbConnection
        cnn.ConnectionString = StringaConn(TipoConn.OleDb, sFile)
        Try
            cnn.Open()
        Catch ex As Exception
            ' When opening in place fails, the file is copied into a temp subfolder and opened
            ' from there. If the old copy cannot be deleted, a Now.ToBinary suffix gives a new
            ' name. Errors from this copy or the second Open reach the caller.
            Dim nuFile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\URSA\temp.ursa"
            Try
                My.Computer.FileSystem.DeleteFile(nuFile)
            Catch ex1 As Exception
                nuFile += CStr(Now.ToBinary)
            End Try
            My.Computer.FileSystem.CopyFile(sFile, nuFile)
            cnn.ConnectionString = StringaConn(TipoConn.OleDb, nuFile)
            cnn.Open()
        End Try
        Try
            ApriProg(cnn)
        Finally
            ' Runs even when ApriProg throws, so the connection is always released.
            cnn.Close()
            cnn.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the first prog row into prog and prog.clima, then anagr, then every wall in IDpar
    ''' order, then condInt. Walls must be loaded before condInt, because its rows with IDpar &gt; 0
    ''' index prog.pareti(IDpar - 1).
    ''' </summary>
    Public Sub ApriProg(ByRef cnn As OleDb.OleDbConnection)
        Dim rst As OleDb.OleDbDataReader
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM prog", cnn)
        Try
            rst = cmd.ExecuteReader()
        Catch ex As Exception
            ' A file without a prog table leaves prog as new and empty.
            Exit Sub
        End Try


        rst.Read()
        Try
            prog.descr = rst("descr").ToString
        Catch ex As Exception
        End Try

        With prog.clima
            Try
                .Sigla = rst("sigla").ToString
                .SiglaRif = rst("siglaRif").ToString
            Catch ex As Exception
                ' Older files store IDprov instead of sigla, so Sigla is looked up in prov through
                ' clima.ConnCli. If sigla exists but siglaRif does not, this lookup also runs and
                ' replaces the Sigla just read.
                Dim IDprov As Integer = CInt(rst("IDprov"))
                Dim cmd2 As New OleDb.OleDbCommand("SELECT sigla FROM prov WHERE ID=" & IDprov, .ConnCli)
                .Sigla = cmd2.ExecuteScalar.ToString
            End Try

            Try
                ' These columns are read together: if indNorma is missing, indGG is not read
                ' either, and both keep their defaults.
                .IndNorma = CByte(rst("indNorma"))
                .IndGG = CByte(rst("indGG"))
            Catch ex As Exception

            End Try

            ' IDcom and alt are read without a guard, so a missing column throws to the caller.
            .IDcomune = CInt(rst("IDcom"))
            .Alt = CInt(rst("alt"))
        End With
        Try
            prog.TipoProg = CByte(rst("tipoProg"))
        Catch ex As Exception
        End Try

        rst.Close()
        'anagrafica
        Try
            cmd.CommandText = "SELECT * FROM anagr"
            rst = cmd.ExecuteReader
            If rst.HasRows Then
                rst.Read()
                With prog.anagr
                    .committente = rst("committente").ToString
                    .indirizzo = rst("indirizzo").ToString
                    .telefono = rst("telefono").ToString
                    .email = rst("email").ToString
                    .esecutore = rst("esecutore").ToString
                    .commento = rst("commento").ToString
                End With

            End If
            rst.Close()
        Catch ex As Exception
            ' If the anagr query itself failed, rst still refers to the closed prog reader, which
            ' is why IsClosed is checked.
            If rst.IsClosed = False Then rst.Close()
        End Try
        'parete
        cmd.CommandText = "SELECT * FROM pareti ORDER BY IDpar"
        Try
            rst = cmd.ExecuteReader
        Catch ex As Exception
            ' Without a pareti table the sub exits here, so condInt is not read and the Calcola
            ' and CalcU steps are skipped.
            Exit Sub
        End Try


        Do While rst.Read
            Dim IDp As Integer = CInt(rst("IDpar"))
            ' Each wall shares prog.clima and loads its own rows through Apri, using the pareti
            ' and paretiMat tables keyed by IDpar.
            Dim p As New ClsParetePan(prog.clima)
            p.Apri(cnn, "pareti", "paretiMat", "IDpar", IDp, "")
            prog.pareti.Add(p)

        Loop
        rst.Close()
        cmd.CommandText = "SELECT * FROM condInt ORDER BY IDpar"
        Try
            rst = cmd.ExecuteReader
        Catch ex As Exception
            Exit Sub
        End Try

        Do While rst.Read
            Dim c As ClsCondSup
            Dim ip As Integer = CInt(rst("IDpar"))
            ' IDpar 0 holds the project-wide conditions. Other values address wall IDpar - 1,
            ' which relies on IDpar running 1 to n in list order, as SalvaProg writes them.
            If ip = 0 Then
                c = prog.condInt
            Else
                c = prog.pareti(CInt(rst("IDpar")) - 1).CondSup
            End If

            With c
                ' Fields are assigned in order. The first missing column stops the rest, and those
                ' fields keep their previous values.
                Try
                    .bDefault = CByte(rst("bDefault"))
                    .TipoCalcSup = CByte(rst("tipoCondInt"))
                    .IndClass = CByte(rst("indClass"))
                    .Tint = CDbl(rst("Tint"))
                    .PhiI = CDbl(rst("PhiI"))
                    .G = CDbl(rst("prodVap"))
                    .Vol = CDbl(rst("vol"))
                    .Nconst = CByte(rst("nCost"))
                    .RicAria = CDbl(rst("ricAria"))
                    .RicAria0 = CDbl(rst("ricAria0"))
                    .RicAria1 = CDbl(rst("ricAria1"))
                    .TipoAmbNrisc = CByte(rst("tipoAmbNrisc"))
                    .Btr = CDbl(rst("btr"))
                Catch ex As Exception

                End Try
            End With
        Loop
        rst.Close()
        ' Le condizioni interne si leggono dopo le strutture: solo ora se ne calcolano le verifiche.
        prog.condInt.Calcola()
        For Each p As ClsParetePan In prog.pareti
            p.CalcU()
        Next


    End Sub

    ''' <summary>
    ''' Errors are not caught here; SalvaProg calls it only after DELETE on anagr has failed.
    ''' </summary>
    Public Sub CreaTabAnagr(ByRef cnn As OleDb.OleDbConnection)
        Dim st As String = "CREATE TABLE anagr ("
        st += "ID INTEGER DEFAULT (0),"
        st += "committente TEXT,"
        st += "indirizzo TEXT,"
        st += "telefono TEXT,"
        st += "email TEXT,"
        st += "esecutore TEXT,"
        st += "commento TEXT)"
        Dim cmd As New OleDb.OleDbCommand(st, cnn)
        cmd.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Creates prog with its base columns and defaults. SalvaProg adds sigla, siglaRif, indNorma,
    ''' indGG and tipoProg later with ALTER TABLE.
    ''' </summary>
    Public Sub CreaTabProg(ByRef cnn As OleDb.OleDbConnection)
        Dim st As String = "CREATE TABLE prog ("
        st += "descr TEXT,"
        st += "IDprov INTEGER DEFAULT (0),"
        st += "IDcom INTEGER DEFAULT (0),"
        st += "alt DOUBLE DEFAULT (0),"
        st += "tipoCondInt TINYINT DEFAULT (1),"
        st += "indClass TINYINT DEFAULT (0),"
        st += "Tint DOUBLE DEFAULT (20),"
        st += "PhiI DOUBLE DEFAULT (65),"
        st += "prodVap DOUBLE DEFAULT (0.25),"
        st += "ricAria DOUBLE DEFAULT (0.3),"
        st += "vol DOUBLE DEFAULT (0))"
        Dim cmd As New OleDb.OleDbCommand(st, cnn)
        cmd.ExecuteNonQuery()
    End Sub
    Public Sub SalvaProg(ByRef cnn As OleDb.OleDbConnection)
        ' Empties prog so that the single row inserted below is the only one; the UPDATEs that
        ' follow have no WHERE and rely on that.
        Dim cmd As New OleDb.OleDbCommand("DELETE FROM prog", cnn)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Only a *no such table* message creates the table, and the same DELETE then runs on
            ' the new empty table; any other error is ignored.
            If ex.Message Like "*no such table*" Then
                CreaTabProg(cnn)
                cmd.ExecuteNonQuery()
            End If
        End Try
        'alcuni campi presentano nome differente in access
        With prog.clima
            ' descr goes through Apo2 and is quoted, Alt goes through VirgPunto, and IDcomune is
            ' concatenated as is.
            cmd.CommandText = "INSERT INTO prog (descr, IDcom, alt) VALUES('" & Apo2(prog.descr) & "'," & .IDcomune & "," & VirgPunto(.Alt.ToString) & ")"
            cmd.ExecuteNonQuery()
            Try
                ' If the UPDATE fails, both columns are added and the UPDATE is retried; a failure
                ' in the retry reaches the caller.
                ImpostaComando(cmd, "UPDATE prog SET sigla=?, siglaRif=?", .Sigla, .SiglaRif)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                ImpostaComando(cmd, "ALTER TABLE prog ADD sigla VARCHAR(2)")
                cmd.ExecuteNonQuery()
                ImpostaComando(cmd, "ALTER TABLE prog ADD siglaRif VARCHAR(2)")
                cmd.ExecuteNonQuery()
                ImpostaComando(cmd, "UPDATE prog SET sigla=?, siglaRif=?", .Sigla, .SiglaRif)
                cmd.ExecuteNonQuery()
            End Try
            ' Drops the two bound values, because the commands below set CommandText directly
            ' without ImpostaComando.
            cmd.Parameters.Clear()

            ' indNorma, indGG and tipoProg follow the same pattern: run the UPDATE, and on failure
            ' add the column with a default and run it again.
            Try
                cmd.CommandText = "UPDATE prog SET indNorma=" & .IndNorma
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE prog ADD indNorma TINYINT DEFAULT 1"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE prog SET indNorma=" & .IndNorma
                cmd.ExecuteNonQuery()
            End Try
            Try
                cmd.CommandText = "UPDATE prog SET indGG=" & .IndGG
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE prog ADD indGG TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE prog SET indGG=" & .IndGG
                cmd.ExecuteNonQuery()
            End Try

        End With

        Try
            cmd.CommandText = "UPDATE prog SET tipoProg=" & prog.TipoProg
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            cmd.CommandText = "ALTER TABLE prog ADD tipoProg TINYINT DEFAULT 1"
            cmd.ExecuteNonQuery()
            cmd.CommandText = "UPDATE prog SET tipoProg=" & prog.TipoProg
            cmd.ExecuteNonQuery()
        End Try
        'condizioni interne

        Try
            ' Errors while saving the conditions are ignored, and the anagrafica and walls are
            ' still written.
            prog.condInt.Salva(cnn, 0)
        Catch ex As Exception
        End Try
        'anagrafica
        cmd.CommandText = "DELETE FROM anagr"
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Any DELETE failure is handled by creating the table and repeating the DELETE,
            ' whatever the cause was.
            CreaTabAnagr(cnn)
            cmd.ExecuteNonQuery()
        End Try
        With prog.anagr
            ' All six text fields are passed through Apo2 and placed between single quotes.
            cmd.CommandText = "INSERT INTO anagr (committente, indirizzo, telefono, email, esecutore, commento) VALUES (" _
                & "'" & Apo2(.committente) & "', '" & Apo2(.indirizzo) & "', '" & Apo2(.telefono) & "', '" _
                & Apo2(.email) & "', '" & Apo2(.esecutore) & "', '" & Apo2(.commento) & "')"
            cmd.ExecuteNonQuery()
        End With
        Dim i As Integer
        ' Walls are saved with IDpar 1 to n in list order, the numbering ApriProg uses to attach
        ' condInt rows. The progress bar and label on FrmMainPan advance per wall, and DoEvents
        ' lets the form repaint during the loop.
        With FrmMainPan
            .prbCalc.Maximum = prog.pareti.Count
            For Each p As ClsParetePan In prog.pareti
                i += 1
                .prbCalc.Value = i
                .lblAvanzamento.Text = "Struttura " & i & " su " & prog.pareti.Count
                p.Salva(cnn, "pareti", "paretiMat", "IDpar", i, "", 0)
                My.Application.DoEvents()
            Next
        End With


    End Sub
#End Region
#Region "Materiali Personalizzati"
    ''' <summary>
    ''' Creates the mataziende table on connUte, with azienda defaulting to 'UTE'. Errors, such as
    ''' the table already existing, are swallowed.
    ''' </summary>
    Public Sub CreaTabMatAziende(ByRef cnn As OleDb.OleDbConnection)
        Dim st As String = "CREATE TABLE mataziende ("
        st += "ID INT DEFAULT (0),"
        st += "cat VARCHAR(3),"
        st += "descr VARCHAR(255),"
        st += "spess DOUBLE DEFAULT (0),"
        st += "rho DOUBLE DEFAULT (0),"
        st += "lambda DOUBLE DEFAULT (0),"
        st += "c DOUBLE DEFAULT (0),"
        st += "mu DOUBLE DEFAULT (0),"
        st += "azienda VARCHAR(255) DEFAULT 'UTE')"
        Dim cmd As New OleDb.OleDbCommand(st, connUte)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try

    End Sub
#End Region
#Region "salva"
    ''' <summary>
    ''' Writes into a copy of the template database instead of into sFile directly: the template is
    ''' copied to temp, filled by SalvaProg, then copied over sFile.
    ''' </summary>
    Public Sub Salva()
        ' With no current file, a save dialog asks for one. Cancelling leaves sFile empty and
        ' returns before anything is written.
        If sFile = "" Then
            Dim sd As New SaveFileDialog With {.Filter = "File PRIDAVEX (*.ursa)|*.ursa"}
            sd.ShowDialog()
            sFile = sd.FileName
            If sFile = "" Then Exit Sub
        End If
        Application.UseWaitCursor = True
        Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\temp.ursa"

        If My.Computer.FileSystem.FileExists(tmp) Then
            Try
                My.Computer.FileSystem.DeleteFile(tmp)
            Catch ex As Exception
                ' If the old temp file cannot be deleted, a Now.ToBinary suffix gives a fresh
                ' name.
                tmp += CStr(Now.ToBinary)
            End Try
        End If
        Try
            My.Computer.FileSystem.CopyFile(percorsoAppl & "\PROG\prog.ursa", tmp)
        Catch ex As Exception
            ' A missing template stops the save, and the wait cursor is turned off before
            ' returning.
            MessageBox.Show(ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.UseWaitCursor = False
            Exit Sub
        End Try

        Dim cnn As New OleDb.OleDbConnection
        cnn.ConnectionString = StringaConn(TipoConn.OleDb, tmp)
        cnn.Open()
        Try
            SalvaProg(cnn)
        Finally
            ' Closing in Finally releases the temp file even when SalvaProg throws, so the copy
            ' below can read it.
            cnn.Close()
            cnn.Dispose()
        End Try
        Try
            If My.Computer.FileSystem.FileExists(sFile) Then My.Computer.FileSystem.DeleteFile(sFile)
            My.Computer.FileSystem.CopyFile(tmp, sFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' If replacing sFile fails, its last five characters (the extension) are cut, and a
            ' Now.ToBinary stamp plus the extension are appended. For example, a.ursa becomes
            ' a<stamp>.ursa, and sFile keeps the new name for later saves.
            sFile = sFile.Substring(0, sFile.Length - 5)
            sFile += CStr(Now.ToBinary) & ".ursa"
            My.Computer.FileSystem.CopyFile(tmp, sFile)
            MessageBox.Show("Problema di salvataggio: progetto recuperato nel file: " & sFile)
        End Try
        Try
            ' The temp copy is removed, and a failure to delete it is ignored.
            My.Computer.FileSystem.DeleteFile(tmp)
        Catch ex As Exception
        End Try
        Application.UseWaitCursor = False
        MsgBox("Salvataggio effettuato")
        FrmMainPan.Text = "PRIDAVEX 4.2 - " & sFile

    End Sub
#End Region
#Region "Archivia"
    ''' <summary>
    ''' Archives every wall in order, passing each SalvaParArch result as the next call's mode.
    ''' Starting from 1, a dialog answer of -1 makes the remaining walls overwrite without asking,
    ''' and -2 stops the loop. The last mode is returned.
    ''' </summary>
    Public Function SalvaArch() As Integer
        Dim bProg = 1
        With FrmMainPan
            .prbCalc.Visible = True
            .prbCalc.Maximum = prog.pareti.Count
            .lblAvanzamento.Visible = True
            For i As Integer = 1 To prog.pareti.Count
                .prbCalc.Value = i
                ' The returned mode replaces bProg, so one answer in the dialog steers all the
                ' following walls.
                bProg = SalvaParArch(i, bProg)
                If bProg = -2 Then
                    Exit For
                End If
            Next
            .prbCalc.Visible = False
            .lblAvanzamento.Visible = False
        End With
        Return bProg
    End Function
#End Region
End Module
