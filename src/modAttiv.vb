Imports Scripting

Module modAttiv
    Public PW As Long
    Public SN As String
    Public bTipoAttiv As Byte

    Public giorniDemo As Integer = 30

    ''' <summary>
    ''' Verifica la validità del codice di attivazione
    ''' </summary>
    ''' <returns>Numero dei giorni residui per la versione trial.
    ''' Se l'attivazione è avvenuta, il numero restituito è -1</returns>
    Public Function verifAttiv() As Integer
        Dim Fso As New FileSystemObject
        Dim giorni As Integer

        ' acquisizione del numero di serie
        SN = Fso.GetDrive(Fso.GetDriveName(My.Application.Info.DirectoryPath)).SerialNumber.ToString

        ' recupera l'eventuale password
        giorni = verificaCod()

        ' verifica attivazinoe software
        If PW = password(SN) Then
            bTipoAttiv = 10
        Else
            bTipoAttiv = 0
        End If

        If giorni < 0 Then giorni = 0

        Return giorni
    End Function

    Private Function dataSql(dataVB As DateTime) As String
        dataSql = dataVB.Year & "-"
        If dataVB.Month < 10 Then dataSql = dataSql & "0"
        dataSql = dataSql & dataVB.Month & "-"
        If dataVB.Day < 10 Then dataSql = dataSql & "0"
        dataSql = dataSql & dataVB.Day
    End Function

    ' imposta i parametri software, versMa, versMi e SN del comando
    Private Sub parametriSw(cmd As OleDb.OleDbCommand)
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("software", My.Application.Info.Title)
        cmd.Parameters.AddWithValue("versMa", My.Application.Info.Version.Major)
        cmd.Parameters.AddWithValue("versMi", My.Application.Info.Version.Minor)
        cmd.Parameters.AddWithValue("SN", If(SN, ""))
    End Sub

    Public Function memCod() As Boolean
        Dim cmd As New OleDb.OleDbCommand("UPDATE tc SET PW=? WHERE SN=? AND software=? AND versMa=? AND versMi=?", connUte)
        cmd.Parameters.AddWithValue("PW", PW)
        cmd.Parameters.AddWithValue("SN", If(SN, ""))
        cmd.Parameters.AddWithValue("software", My.Application.Info.Title)
        cmd.Parameters.AddWithValue("versMa", My.Application.Info.Version.Major)
        cmd.Parameters.AddWithValue("versMi", My.Application.Info.Version.Minor)

        ' verifica memorizzazione se la password è corretta
        If PW = password(SN) Then
            cmd.ExecuteNonQuery()
            MsgBox("Codice memorizzato", , "Attivazione")
            bTipoAttiv = 0
            Return True
        Else
            MsgBox("Codice errato", , "Attivazione")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Verifica se esiste la password corrispondete al serial number e al software, se manca inserisce 
    ''' il kit no-attivazione con validità limitata nel tempo è inserito
    ''' </summary>
    Public Function verificaCod() As Integer
        Dim cmd As New OleDb.OleDbCommand("", connUte)
        Dim dataAtt As DateTime
        Dim lettore As OleDb.OleDbDataReader
        Dim giorni As Integer

        ' verifica esistenza password 
        cmd.CommandText = "SELECT * FROM tc WHERE software=? AND versMa=? AND versMi=? AND SN = ?"
        parametriSw(cmd)
        giorni = 0
        PW = 0
        Try
            lettore = cmd.ExecuteReader
            If lettore.HasRows Then
                lettore.Read()
                Try
                    dataAtt = lettore("dataAtt")
                Catch ex As Exception

                End Try
                PW = lettore("PW")
                lettore.Close()
            Else
                lettore.Close()
                ' inserisce codice no-attivazione con validità temporale
                dataAtt = Now()
                cmd.CommandText = "INSERT INTO tc (software, versMa, versMi, SN, dataAtt) VALUES (?, ?, ?, ?, ?)"
                parametriSw(cmd)
                cmd.Parameters.AddWithValue("dataAtt", dataSql(dataAtt))
                cmd.ExecuteNonQuery()
            End If
        Catch ex As Exception
            cmd.Parameters.Clear()

            ' verifica eccezione tabella inesistente
            If ex.Message Like "*trovare la tabella*" Or ex.Message Like "*cannot find*" Then
                ' crea la tabella
                Try
                    creaTabTc()
                Catch ex_2 As Exception
                End Try
            End If

            ' verifica eccezione DBNull per campi inesistenti. In questo caso siamo sicuri che 
            ' va inserito il codice di attivazione e la data
            If ex.Message Like "*DBNull*" Then
                PW = 0
                GoTo uscita
            End If

            ' inserisce il campo software
            Try
                cmd.CommandText = "ALTER TABLE tc ADD software TEXT"
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception
            End Try

            ' inserisce il campo versMa
            Try
                cmd.CommandText = "ALTER TABLE tc ADD versMa Integer DEFAULT 0"
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception
            End Try

            ' inserisce il campo versMi
            Try
                cmd.CommandText = "ALTER TABLE tc ADD versMi Integer DEFAULT 0"
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception
            End Try

            ' inserisce il campo SN
            Try
                cmd.CommandText = "ALTER TABLE tc ADD SN Text"
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception
            End Try

            ' inserisce il campo dataAtt
            Try
                cmd.CommandText = "ALTER TABLE tc ADD dataAtt Date"
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception
            End Try

            ' inserisce codice no-attivazione con validità temporale
            Try
                dataAtt = Now()
                cmd.CommandText = "INSERT INTO tc (software, versMa, versMi, SN, dataAtt) VALUES (?, ?, ?, ?, ?)"
                parametriSw(cmd)
                cmd.Parameters.AddWithValue("dataAtt", dataSql(dataAtt))
                cmd.ExecuteNonQuery()
            Catch ex_2 As Exception

            End Try

        End Try
uscita:
        ' setta il parametro tcAttiv in concordanza con lo stato di attivazione
        Try
            giorni = (TimeSpan.FromDays(giorniDemo) - (Now() - dataAtt)).Days + 1
        Catch ex As Exception
            giorni = 0
        End Try

        Return giorni
    End Function


    ''' <summary>
    ''' Assegna il numero segreto corrispondente al seriale
    ''' </summary>
    ''' <param name="SN">Numero di serie del computer</param>
    ''' <returns>Password corrispondete al numero di serie</returns>
    Public Function password(ByVal SN As String) As Long
        ' su errore passa alla riga successiva
        On Error Resume Next

        ' dichiarazione variabili
        Dim num As Long, k As Integer

        ' verifica validità segreto
        For k = 1 To Len(SN)
            num = num + (Val((Mid(SN, k, 1))) + 1) * 18 ^ (k - 1)
        Next

        ' torna il numero segreto
        password = num

    End Function

    ''' <summary>
    ''' Crea la tabella tc
    ''' </summary>
    Private Sub creaTabTc()
        Dim codCreaTab As String
        Dim cmd As New OleDb.OleDbCommand

        codCreaTab = "CREATE TABLE tc ("
        codCreaTab = codCreaTab & "SN Text, "
        codCreaTab = codCreaTab & "PW double DEFAULT 0, "
        codCreaTab = codCreaTab & "software Text, "
        codCreaTab = codCreaTab & "versMa Integer DEFAULT 0,"
        codCreaTab = codCreaTab & "versMi Integer DEFAULT 0,"
        codCreaTab = codCreaTab & "anno Integer DEFAULT 0,"
        codCreaTab = codCreaTab & "dataAtt Date)"
        cmd.CommandText = codCreaTab
        cmd.Connection = connUte
        cmd.ExecuteNonQuery()
    End Sub

End Module
