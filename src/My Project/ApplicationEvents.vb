Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Apre i database, verifica l'attivazione e mostra la finestra di attivazione o la form
        ''' principale. Se la finestra di attivazione si è chiusa senza aprire FrmMainPan, l'avvio
        ''' termina.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            ImpostaDBursa()
            AvviaSoftware(verifAttiv())
            If My.Forms.m_FrmMainPan Is Nothing Then
                e.Cancel = True
            End If
        End Sub

    End Class

End Namespace
