<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalvaProgToArch
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblSalva = New System.Windows.Forms.Label()
        Me.btnSi = New System.Windows.Forms.Button()
        Me.btnTutti = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblSalva
        '
        Me.lblSalva.Location = New System.Drawing.Point(12, 12)
        Me.lblSalva.Name = "lblSalva"
        Me.lblSalva.Size = New System.Drawing.Size(366, 40)
        '
        'btnSi
        '
        Me.btnSi.Location = New System.Drawing.Point(12, 62)
        Me.btnSi.Name = "btnSi"
        Me.btnSi.Size = New System.Drawing.Size(116, 26)
        Me.btnSi.TabIndex = 0
        Me.btnSi.Tag = "1"
        Me.btnSi.Text = "Sovrascrivi"
        '
        'btnTutti
        '
        Me.btnTutti.Location = New System.Drawing.Point(137, 62)
        Me.btnTutti.Name = "btnTutti"
        Me.btnTutti.Size = New System.Drawing.Size(116, 26)
        Me.btnTutti.TabIndex = 1
        Me.btnTutti.Tag = "-1"
        Me.btnTutti.Text = "Sovrascrivi tutti"
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(262, 62)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(116, 26)
        Me.btnStop.TabIndex = 2
        Me.btnStop.Tag = "-2"
        Me.btnStop.Text = "Interrompi"
        '
        'frmSalvaProgToArch
        '
        Me.AcceptButton = Me.btnSi
        Me.CancelButton = Me.btnStop
        Me.ClientSize = New System.Drawing.Size(390, 100)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSalva, Me.btnSi, Me.btnTutti, Me.btnStop})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSalvaProgToArch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Salva in archivio"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblSalva As System.Windows.Forms.Label
    Friend WithEvents btnSi As System.Windows.Forms.Button
    Friend WithEvents btnTutti As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
End Class
