' Opens the program's three Jet OLE DB databases, reads material rows from one of them, and maps
' category codes to display colors. ImpostaDBursa fills percorsoAppl and percorsoUte, opens conn,
' makes sure the user folder exists, and then calls ApriConnUteUrsa. ApriConnUteUrsa copies the
' template user database into that folder if it is absent, then opens connUte and connUrsa.
' ApriMaterialeUrsa queries through connUrsa, so it only works after ApriConnUteUrsa has run. Each
' failing step shows a message box and the sequence continues, so later calls may meet a closed
' connection.
Imports System.Drawing
Imports System.Data.OleDb

Module ModUrsa
    Public psswd As String = "<db-password>"
    Public psswdUrsa As String = "<user-db-password>"
    ''' <summary>
    ''' ApriConnUteUrsa replaces this instance. The initial one has no connection string, so a query
    ''' made before that call fails when the command runs.
    ''' </summary>
    Public connUrsa As New OleDbConnection

    ''' <summary>
    ''' Multiplier for the stored C column when materials are read. For example, a stored 0.24
    ''' becomes 0.24 × 4184 = 1004.16.
    ''' </summary>
    Public Const CalToJ As Double = 4184

    ''' <summary>
    ''' Returns the rows for one ID, skipping rows whose nr is -1, in ascending nr order. If nothing
    ''' matches, the result is an empty collection rather than Nothing.
    ''' </summary>
    Public Function ApriMaterialeUrsa(ByVal ID As Integer) As ObjectModel.Collection(Of ClsMateriale)
        Dim ecoll As ObjectModel.Collection(Of ClsMateriale)
        Dim cmdString As String
        Dim Command As OleDbCommand
        Dim Reader As OleDbDataReader
        Dim elem As ClsMateriale

        ecoll = New ObjectModel.Collection(Of ClsMateriale)

        'materiali
        cmdString = "SELECT * FROM materiali WHERE ID = ? AND nr<>-1 ORDER BY nr"
        Command = New OleDbCommand(cmdString, connUrsa)
        ' OleDb binds "?" placeholders by position, so the "@ID" name is only a label. The
        ' parameter order must match the placeholders.
        Command.Parameters.AddWithValue("@ID", ID)
        ' The reader is opened outside the Try, so a failing query propagates to the caller and
        ' there is no reader to close.
        Reader = Command.ExecuteReader()
        Try
            While Reader.Read
                elem = New ClsMateriale
                ' Reading an unknown column name throws, so tables without a cat column fall back
                ' to the tipo column.
                Try
                    elem.cat = Reader.Item("cat").ToString
                Catch ex As Exception
                    elem.cat = Reader.Item("tipo").ToString
                End Try
                elem.descr = Reader.Item("descr").ToString
                elem.Rho = Reader.Item("rho")
                ' The stored heat value is scaled by CalToJ. The other numeric columns are copied
                ' unscaled.
                elem.C = Reader.Item("C") * CalToJ
                elem.Mu = Reader.Item("mu")
                elem.Lambda = Reader.Item("lambda")
                elem.Spess = Reader.Item("spess")
                ecoll.Add(elem)
            End While
        Finally
            ' Closing the reader in Finally frees connUrsa for the next command, even when a row
            ' fails to convert.
            Reader.Close()
        End Try
        Return ecoll
    End Function

    ''' <summary>
    ''' Startup routine that fills the shared paths and connections. It ends by opening the user and
    ''' material databases through ApriConnUteUrsa.
    ''' </summary>
    Public Sub ImpostaDBursa()
        Try
            percorsoAppl = My.Application.Info.DirectoryPath
        Catch ex As Exception
            MessageBox.Show("impostaDB 1 " & ex.Message)
        End Try
        Try
            percorsoUte = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\URSA"
        Catch ex As Exception
            MessageBox.Show("impostaDB 2 " & ex.Message)
        End Try

        ' The main database lives under the DATI folder beside the executable and is opened with
        ' psswd.
        conn = New OleDbConnection
        conn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & percorsoAppl & "\DATI\zenvozo.mdb;Jet OLEDB:Database Password=" & psswd & ";"
        Try
            conn.Open()
        Catch ex As Exception
            MessageBox.Show("impostaDB 3 " & ex.Message)
        End Try

        ' The user folder must exist before ApriConnUteUrsa copies the template database into it.
        If Not My.Computer.FileSystem.DirectoryExists(percorsoUte) Then
            Try
                My.Computer.FileSystem.CreateDirectory(percorsoUte)
            Catch ex As Exception
                MessageBox.Show("impostaDB 4 " & ex.Message)
            End Try
        End If

        ApriConnUteUrsa()
    End Sub
    Public Sub ApriConnUteUrsa()

        ' Copying happens only when the file is missing, so an existing user database and its data
        ' are kept.
        If Not My.Computer.FileSystem.FileExists(percorsoUte & "\ursaU.mdb") Then
            Try
                My.Computer.FileSystem.CopyFile(percorsoAppl & "\DATI\ursaU.mdb", percorsoUte & "\ursaU.mdb")
            Catch ex As Exception
                MessageBox.Show("apri conn 1 " & ex.Message)
            End Try
        End If

        connUte = New OleDbConnection
        connUte.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
            percorsoUte & "\ursaU.mdb;Jet OLEDB:Database Password=" & psswdUrsa & ";"
        Try
            connUte.Open()
        Catch ex As Exception
            MessageBox.Show("apri conn 3 " & ex.Message)
        End Try

        ' The material database is opened without a password, unlike the other two.
        connUrsa = New OleDbConnection
        connUrsa.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & percorsoAppl & "\DATI\ursa.mdb;"

        Try
            connUrsa.Open()
        Catch ex As Exception
            MessageBox.Show("apri conn ursa " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Applies the shared form styling with this module's logo resource and applCol.
    ''' </summary>
    Public Sub ColFormUrsa(ByRef frm As Form)
        Call ZenvozoForm.ColForm(frm, My.Resources.PRIDAVEX42logo, applCol)
    End Sub
    ''' <summary>
    ''' Fixed RGB colors cover most codes, while XPS, PURE, GW, TERRA, WW and MR return module-level
    ''' colors. For example, "ISO" gives (128, 255, 128), and any unlisted code gives
    ''' Color.Transparent.
    ''' </summary>
    Public Function ColoreUrsa(ByVal sig As String) As Color
        Select Case sig
            Case "CLS"
                Return Color.FromArgb(128, 128, 128)
            Case "IMP"
                Return Color.FromArgb(128, 128, 255)
            Case "INA"
                Return Color.FromArgb(192, 255, 255)
            Case "INT"
                Return Color.FromArgb(255, 255, 128)
            Case "ISO"
                Return Color.FromArgb(128, 255, 128)
            Case "LEG"
                Return Color.FromArgb(128, 64, 0)
            Case "MET"
                Return Color.FromArgb(0, 128, 128)
            Case "MUR"
                Return Color.FromArgb(255, 128, 0)
            Case "PLA"
                Return Color.FromArgb(255, 255, 0)
            Case "ROC"
                Return Color.FromArgb(255, 128, 128)
            Case "SOL"
                Return Color.FromArgb(0, 128, 0)
            Case "VAR"
                Return Color.FromArgb(192, 0, 192)
            Case "UTE"
                Return Color.FromArgb(255, 255, 255)
            Case "PCM"
                Return Color.FromArgb(166, 0, 55)
            Case "GOM"
                Return Color.FromArgb(255, 153, 0)
            Case "PAV"
                Return Color.FromArgb(0, 204, 0)
            Case "SIG"
                Return Color.FromArgb(102, 51, 153)
            Case "RES"
                Return Color.FromArgb(102, 255, 204)
            Case "XPS"
                Return colXps
            Case "PURE"
                Return colPure
            Case "GW"
                Return colGw
            Case "TERRA"
                Return colTerra
            Case "WW"
                Return URSAred
            Case "MR"
                Return URSAblue
            Case Else
                Return Color.Transparent
        End Select
    End Function
End Module
