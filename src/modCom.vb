Module modCom
    Public config As Integer = 0 ' variabile per dire se è stato cliccato apri o salva configurazione
    Public URSAblue As Color = System.Drawing.Color.FromArgb(35, 47, 97)
    Public URSAblue50 As Color = System.Drawing.Color.FromArgb(145, 151, 176)
    Public URSAblue75 As Color = System.Drawing.Color.FromArgb(192, 35, 47, 97)
    Public URSAred As Color = System.Drawing.Color.FromArgb(234, 71, 64)
    Public URSAgrey As Color = System.Drawing.Color.FromArgb(250, 248, 247)
    Public URSAyellow As Color = System.Drawing.Color.FromArgb(207, 190, 82)
    Public URSAgreen As Color = System.Drawing.Color.FromArgb(102, 183, 150)
    Public URSAgreen50 As Color = System.Drawing.Color.FromArgb(179, 219, 203)
    Public URSAgreen25 As Color = System.Drawing.Color.FromArgb(217, 237, 229)
    Public URSAgreen10 As Color = System.Drawing.Color.FromArgb(240, 248, 245)
    Public applCol As ClsSistCol = New ClsSistCol(Color.White, Color.Black, URSAgreen, Color.Black, URSAgreen10, Color.Black)
    ' colori poliuretano
    Public colXps As Color = Color.FromArgb(254, 255, 149)
    Public colPure As Color = Color.FromArgb(146, 180, 218)
    ' colori materiali
    Public colGw As Color = Color.FromArgb(255, 255, 0)
    Public colTerra As Color = Color.FromArgb(253, 155, 0)

    ''' <summary>
    ''' Apre un documento con il programma che il sistema associa al suo tipo. Mono non passa
    ''' i documenti al desktop (Win32Exception): lì lo apre xdg-open.
    ''' </summary>
    Public Sub ApriDocumento(ByVal file As String)
        Try
            Process.Start(file)
        Catch ex As System.ComponentModel.Win32Exception
            Process.Start("xdg-open", """" & file.Replace("\", "/") & """")
        End Try
    End Sub

    ''' <summary>
    ''' Avvia il software
    ''' </summary>
    ''' <param name="giorni">Giorni rimanenti prima della scadenza</param>
    Public Sub AvviaSoftware(ByVal giorni As Integer)
        ' avvia a seconda del tipo di attivazione
        Select Case bTipoAttiv
            Case 0  ' nessuna attivazione. Mostra la form frmPW
                If giorni > 0 Then
                    ' visualizza tempo rimanente
                    frmPW.lblTempo.Text = "Versione prova. Tempo rimanente: " & giorni & " giorni."
                    frmPW.btnAvanti.Enabled = True
                Else
                    frmPW.lblTempo.Text = "Versione prova. Tempo scaduto."
                    frmPW.btnAvanti.Enabled = False
                End If
                frmPW.ShowDialog()
                Exit Sub
            Case 10 ' licenza standard
                If FrmMainPan Is Nothing Then
                    FrmMainPan.Show()
                End If
                Exit Sub
        End Select

        If giorni > 0 Then
            ' avvia software senza form
            If FrmMainPan Is Nothing Then
                FrmMainPan.Show()
            End If
        Else
            frmPW.lblTempo.Text = "Suite ZENVOZO. Tempo scaduto."
            frmPW.btnAvanti.Enabled = False
            frmPW.ShowDialog()
        End If
    End Sub

End Module
