''' <summary>
''' Chiede se sovrascrivere una struttura già presente nell'archivio dell'utente (SalvaParArch).
''' R: 1 sovrascrive questa, -1 questa e le seguenti senza chiedere, -2 interrompe il salvataggio
''' (anche chiudendo la finestra).
''' </summary>
Public Class frmSalvaProgToArch
    Public R As Integer = -2

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
    End Sub

    Private Sub Btn_Click(sender As Object, e As EventArgs) Handles btnSi.Click, btnTutti.Click, btnStop.Click
        R = CInt(CType(sender, Button).Tag)
        DialogResult = DialogResult.OK
    End Sub
End Class
