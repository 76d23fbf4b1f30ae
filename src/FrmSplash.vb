''' <summary>
''' Schermata di avvio con il logo; FrmMainPan_Load la nasconde.
''' </summary>
Public Class FrmSplash
    Inherits Form

    ''' <summary>
    ''' Docked to fill the client area, with Zoom scaling the logo to fit while keeping its
    ''' proportions.
    ''' </summary>
    Private WithEvents picLogo As New PictureBox With {
        .Dock = DockStyle.Fill,
        .SizeMode = PictureBoxSizeMode.Zoom,
        .Image = My.Resources.logoRelURSA}

    Public Sub New()
        ' With no border or title bar, the window shows only the logo, centred on screen at 400 ×
        ' 250.
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(400, 250)
        BackColor = Color.White
        ShowInTaskbar = False
        Text = "PRIDAVEX 4.2"
        Controls.Add(picLogo)
    End Sub

End Class
