<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPosiz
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
        Me.cboTipo = New System.Windows.Forms.ComboBox()
        Me.lblEsp = New System.Windows.Forms.Label()
        Me.cboEsp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSupI = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboSupE = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tipo di elemento"
        '
        'cboTipo
        '
        Me.cboTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipo.Items.AddRange(New Object() {"Parete", "Soffitto/copertura (flusso ascendente)", "Pavimento (flusso discendente)", "Solaio interno (flusso nullo)"})
        Me.cboTipo.Location = New System.Drawing.Point(12, 30)
        Me.cboTipo.Name = "cboTipo"
        Me.cboTipo.Size = New System.Drawing.Size(270, 21)
        Me.cboTipo.TabIndex = 0
        '
        'lblEsp
        '
        Me.lblEsp.AutoSize = True
        Me.lblEsp.Location = New System.Drawing.Point(12, 62)
        Me.lblEsp.Name = "lblEsp"
        Me.lblEsp.Text = "Esposizione"
        '
        'cboEsp
        '
        Me.cboEsp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEsp.Location = New System.Drawing.Point(12, 80)
        Me.cboEsp.Name = "cboEsp"
        Me.cboEsp.Size = New System.Drawing.Size(130, 21)
        Me.cboEsp.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Ambiente interno"
        '
        'cboSupI
        '
        Me.cboSupI.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupI.Items.AddRange(New Object() {"Riscaldato", "Non riscaldato"})
        Me.cboSupI.Location = New System.Drawing.Point(12, 130)
        Me.cboSupI.Name = "cboSupI"
        Me.cboSupI.Size = New System.Drawing.Size(130, 21)
        Me.cboSupI.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Ambiente esterno"
        '
        'cboSupE
        '
        Me.cboSupE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSupE.Location = New System.Drawing.Point(152, 130)
        Me.cboSupE.Name = "cboSupE"
        Me.cboSupE.Size = New System.Drawing.Size(130, 21)
        Me.cboSupE.TabIndex = 3
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(116, 172)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(202, 172)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 26)
        Me.btnAnnulla.TabIndex = 5
        Me.btnAnnulla.Text = "Annulla"
        '
        'frmPosiz
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(296, 212)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.cboTipo, Me.lblEsp, Me.cboEsp, Me.Label2, Me.cboSupI, Me.Label3, Me.cboSupE, Me.btnOK, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPosiz"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nuova struttura"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTipo As System.Windows.Forms.ComboBox
    Friend WithEvents lblEsp As System.Windows.Forms.Label
    Friend WithEvents cboEsp As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSupI As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSupE As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
