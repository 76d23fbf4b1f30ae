''' <summary>
''' Password form that shows the serial number SN on load. Cancel ends the program and Next opens
''' FrmMainPan; Save copies the typed text into PW and opens FrmMainPan and FrmClima only when
''' memCod returns True.
''' </summary>
Public Class frmPW
    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ColFormUrsa(Me)

        ' Aggiungere le eventuali routine di inizializzazione dopo la chiamata a InitializeComponent().


    End Sub

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub btnAnnulla_Click(sender As Object, e As EventArgs) Handles btnAnnulla.Click
        End
    End Sub

    Private Sub btnAvanti_Click(sender As Object, e As EventArgs) Handles btnAvanti.Click
        Me.Close()
        FrmMainPan.Show()
    End Sub

    Private Sub btnMem_Click(sender As Object, e As EventArgs) Handles btnMem.Click
        Try
            PW = txtPW.Text
        Catch ex As Exception
            ' If assigning the text to PW throws, PW falls back to 0 before memCod runs.
            PW = 0
        End Try
        If memCod() = True Then
            Me.Close()
            FrmMainPan.Show()
            FrmClima.Show()
        End If
    End Sub

    Private Sub txtPW_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPW.KeyPress
        e.KeyChar = Interi(e.KeyChar)
    End Sub

    Private Sub txtPW_TextChanged(sender As Object, e As EventArgs) Handles txtPW.TextChanged

    End Sub

    Private Sub frmPW_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtSN.Text = SN
    End Sub
End Class
