<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmApriPar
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstPareti = New System.Windows.Forms.ListBox()
        Me.btnApri = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Strutture in archivio"
        '
        'lstPareti
        '
        Me.lstPareti.Location = New System.Drawing.Point(12, 30)
        Me.lstPareti.Name = "lstPareti"
        Me.lstPareti.Size = New System.Drawing.Size(396, 238)
        Me.lstPareti.TabIndex = 0
        '
        'btnApri
        '
        Me.btnApri.Location = New System.Drawing.Point(242, 278)
        Me.btnApri.Name = "btnApri"
        Me.btnApri.Size = New System.Drawing.Size(80, 26)
        Me.btnApri.TabIndex = 1
        Me.btnApri.Text = "Aggiungi"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(328, 278)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 26)
        Me.btnAnnulla.TabIndex = 2
        Me.btnAnnulla.Text = "Annulla"
        '
        'FrmApriPar
        '
        Me.AcceptButton = Me.btnApri
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(420, 316)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.lstPareti, Me.btnApri, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmApriPar"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Aggiungi da archivio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstPareti As System.Windows.Forms.ListBox
    Friend WithEvents btnApri As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
