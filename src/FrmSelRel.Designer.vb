<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelRel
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
        Me.grpSez = New System.Windows.Forms.GroupBox()
        Me.chkStrati = New System.Windows.Forms.CheckBox()
        Me.chkTrasm = New System.Windows.Forms.CheckBox()
        Me.chkCondIntEst = New System.Windows.Forms.CheckBox()
        Me.chkCondSup = New System.Windows.Forms.CheckBox()
        Me.chkCondInt = New System.Windows.Forms.CheckBox()
        Me.chkAsciug = New System.Windows.Forms.CheckBox()
        Me.chkTempest = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFoto = New System.Windows.Forms.TextBox()
        Me.btnFoto = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.grpSez.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSez
        '
        Me.grpSez.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkStrati, Me.chkTrasm, Me.chkCondIntEst, Me.chkCondSup, Me.chkCondInt, Me.chkAsciug, Me.chkTempest})
        Me.grpSez.Location = New System.Drawing.Point(12, 12)
        Me.grpSez.Name = "grpSez"
        Me.grpSez.Size = New System.Drawing.Size(330, 196)
        Me.grpSez.TabIndex = 0
        Me.grpSez.TabStop = False
        Me.grpSez.Text = "Parti della relazione"
        '
        'chkStrati
        '
        Me.chkStrati.AutoSize = True
        Me.chkStrati.Checked = True
        Me.chkStrati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStrati.Location = New System.Drawing.Point(12, 22)
        Me.chkStrati.Name = "chkStrati"
        Me.chkStrati.TabIndex = 0
        Me.chkStrati.Tag = "1"
        Me.chkStrati.Text = "Descrizione della struttura e dei suoi strati"
        '
        'chkTrasm
        '
        Me.chkTrasm.AutoSize = True
        Me.chkTrasm.Checked = True
        Me.chkTrasm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrasm.Location = New System.Drawing.Point(12, 46)
        Me.chkTrasm.Name = "chkTrasm"
        Me.chkTrasm.TabIndex = 1
        Me.chkTrasm.Tag = "2"
        Me.chkTrasm.Text = "Verifica della trasmittanza"
        '
        'chkCondIntEst
        '
        Me.chkCondIntEst.AutoSize = True
        Me.chkCondIntEst.Checked = True
        Me.chkCondIntEst.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCondIntEst.Location = New System.Drawing.Point(12, 70)
        Me.chkCondIntEst.Name = "chkCondIntEst"
        Me.chkCondIntEst.TabIndex = 2
        Me.chkCondIntEst.Tag = "3"
        Me.chkCondIntEst.Text = "Condizioni esterne e interne"
        '
        'chkCondSup
        '
        Me.chkCondSup.AutoSize = True
        Me.chkCondSup.Checked = True
        Me.chkCondSup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCondSup.Location = New System.Drawing.Point(12, 94)
        Me.chkCondSup.Name = "chkCondSup"
        Me.chkCondSup.TabIndex = 3
        Me.chkCondSup.Tag = "4"
        Me.chkCondSup.Text = "Rischio di muffa superficiale"
        '
        'chkCondInt
        '
        Me.chkCondInt.AutoSize = True
        Me.chkCondInt.Checked = True
        Me.chkCondInt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCondInt.Location = New System.Drawing.Point(12, 118)
        Me.chkCondInt.Name = "chkCondInt"
        Me.chkCondInt.TabIndex = 4
        Me.chkCondInt.Tag = "5"
        Me.chkCondInt.Text = "Condensa interstiziale"
        '
        'chkAsciug
        '
        Me.chkAsciug.AutoSize = True
        Me.chkAsciug.Checked = True
        Me.chkAsciug.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAsciug.Location = New System.Drawing.Point(12, 142)
        Me.chkAsciug.Name = "chkAsciug"
        Me.chkAsciug.TabIndex = 5
        Me.chkAsciug.Tag = "7"
        Me.chkAsciug.Text = "Tempo di asciugatura"
        '
        'chkTempest
        '
        Me.chkTempest.AutoSize = True
        Me.chkTempest.Checked = True
        Me.chkTempest.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTempest.Location = New System.Drawing.Point(12, 166)
        Me.chkTempest.Name = "chkTempest"
        Me.chkTempest.TabIndex = 6
        Me.chkTempest.Tag = "8"
        Me.chkTempest.Text = "Verifica inerziale (estiva)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Immagine sotto il titolo della struttura (facoltativa)"
        '
        'txtFoto
        '
        Me.txtFoto.Location = New System.Drawing.Point(12, 236)
        Me.txtFoto.Name = "txtFoto"
        Me.txtFoto.Size = New System.Drawing.Size(290, 20)
        Me.txtFoto.TabIndex = 1
        '
        'btnFoto
        '
        Me.btnFoto.Location = New System.Drawing.Point(308, 235)
        Me.btnFoto.Name = "btnFoto"
        Me.btnFoto.Size = New System.Drawing.Size(34, 22)
        Me.btnFoto.TabIndex = 2
        Me.btnFoto.Text = "..."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(176, 272)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(262, 272)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 26)
        Me.btnAnnulla.TabIndex = 4
        Me.btnAnnulla.Text = "Annulla"
        '
        'FrmSelRel
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(354, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpSez, Me.Label1, Me.txtFoto, Me.btnFoto, Me.btnOK, Me.btnAnnulla})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelRel"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relazione"
        Me.grpSez.ResumeLayout(False)
        Me.grpSez.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpSez As System.Windows.Forms.GroupBox
    Friend WithEvents chkStrati As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrasm As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondIntEst As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondSup As System.Windows.Forms.CheckBox
    Friend WithEvents chkCondInt As System.Windows.Forms.CheckBox
    Friend WithEvents chkAsciug As System.Windows.Forms.CheckBox
    Friend WithEvents chkTempest As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFoto As System.Windows.Forms.TextBox
    Friend WithEvents btnFoto As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
