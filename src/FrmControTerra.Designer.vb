<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmControTerra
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
        Me.grpGen = New System.Windows.Forms.GroupBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.txtArea = New System.Windows.Forms.TextBox()
        Me.lblPerim = New System.Windows.Forms.Label()
        Me.txtPerim = New System.Windows.Forms.TextBox()
        Me.lblSpess = New System.Windows.Forms.Label()
        Me.txtSpess = New System.Windows.Forms.TextBox()
        Me.lblLambda = New System.Windows.Forms.Label()
        Me.txtLambda = New System.Windows.Forms.TextBox()
        Me.grpMuro = New System.Windows.Forms.GroupBox()
        Me.lblProf = New System.Windows.Forms.Label()
        Me.txtProf = New System.Windows.Forms.TextBox()
        Me.grpVesp = New System.Windows.Forms.GroupBox()
        Me.lblHvesp = New System.Windows.Forms.Label()
        Me.txtHvesp = New System.Windows.Forms.TextBox()
        Me.lblUw = New System.Windows.Forms.Label()
        Me.txtUw = New System.Windows.Forms.TextBox()
        Me.lblAreaAp = New System.Windows.Forms.Label()
        Me.txtAreaAp = New System.Windows.Forms.TextBox()
        Me.lblVvento = New System.Windows.Forms.Label()
        Me.txtVvento = New System.Windows.Forms.TextBox()
        Me.lblFw = New System.Windows.Forms.Label()
        Me.txtFw = New System.Windows.Forms.TextBox()
        Me.pnlRis = New System.Windows.Forms.Panel()
        Me.lblUstrT = New System.Windows.Forms.Label()
        Me.lblUstr = New System.Windows.Forms.Label()
        Me.lblUterraT = New System.Windows.Forms.Label()
        Me.lblUterra = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Location = New System.Drawing.Point(10, 25)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Text = "Area del pavimento A [m²]"
        '
        'txtArea
        '
        Me.txtArea.Location = New System.Drawing.Point(250, 22)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(60, 20)
        Me.txtArea.TabIndex = 0
        '
        'lblPerim
        '
        Me.lblPerim.AutoSize = True
        Me.lblPerim.Location = New System.Drawing.Point(10, 51)
        Me.lblPerim.Name = "lblPerim"
        Me.lblPerim.Text = "Perimetro esposto P [m]"
        '
        'txtPerim
        '
        Me.txtPerim.Location = New System.Drawing.Point(250, 48)
        Me.txtPerim.Name = "txtPerim"
        Me.txtPerim.Size = New System.Drawing.Size(60, 20)
        Me.txtPerim.TabIndex = 1
        '
        'lblSpess
        '
        Me.lblSpess.AutoSize = True
        Me.lblSpess.Location = New System.Drawing.Point(10, 77)
        Me.lblSpess.Name = "lblSpess"
        Me.lblSpess.Text = "Spessore delle pareti perimetrali w [m]"
        '
        'txtSpess
        '
        Me.txtSpess.Location = New System.Drawing.Point(250, 74)
        Me.txtSpess.Name = "txtSpess"
        Me.txtSpess.Size = New System.Drawing.Size(60, 20)
        Me.txtSpess.TabIndex = 2
        '
        'lblLambda
        '
        Me.lblLambda.AutoSize = True
        Me.lblLambda.Location = New System.Drawing.Point(10, 103)
        Me.lblLambda.Name = "lblLambda"
        Me.lblLambda.Text = "Conduttività del terreno λ [W/mK]"
        '
        'txtLambda
        '
        Me.txtLambda.Location = New System.Drawing.Point(250, 100)
        Me.txtLambda.Name = "txtLambda"
        Me.txtLambda.Size = New System.Drawing.Size(60, 20)
        Me.txtLambda.TabIndex = 3
        '
        'grpGen
        '
        Me.grpGen.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblArea, Me.txtArea, Me.lblPerim, Me.txtPerim, Me.lblSpess, Me.txtSpess, Me.lblLambda, Me.txtLambda})
        Me.grpGen.Location = New System.Drawing.Point(12, 12)
        Me.grpGen.Name = "grpGen"
        Me.grpGen.Size = New System.Drawing.Size(322, 130)
        Me.grpGen.Text = "Pavimento e terreno"
        '
        'lblProf
        '
        Me.lblProf.AutoSize = True
        Me.lblProf.Location = New System.Drawing.Point(10, 25)
        Me.lblProf.Name = "lblProf"
        Me.lblProf.Text = "Profondità del pavimento z [m]"
        '
        'txtProf
        '
        Me.txtProf.Location = New System.Drawing.Point(250, 22)
        Me.txtProf.Name = "txtProf"
        Me.txtProf.Size = New System.Drawing.Size(60, 20)
        Me.txtProf.TabIndex = 4
        '
        'grpMuro
        '
        Me.grpMuro.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblProf, Me.txtProf})
        Me.grpMuro.Location = New System.Drawing.Point(12, 142)
        Me.grpMuro.Name = "grpMuro"
        Me.grpMuro.Size = New System.Drawing.Size(322, 52)
        Me.grpMuro.Text = "Piano interrato"
        '
        'lblHvesp
        '
        Me.lblHvesp.AutoSize = True
        Me.lblHvesp.Location = New System.Drawing.Point(10, 25)
        Me.lblHvesp.Name = "lblHvesp"
        Me.lblHvesp.Text = "Altezza del pavimento sul terreno h [m]"
        '
        'txtHvesp
        '
        Me.txtHvesp.Location = New System.Drawing.Point(250, 22)
        Me.txtHvesp.Name = "txtHvesp"
        Me.txtHvesp.Size = New System.Drawing.Size(60, 20)
        Me.txtHvesp.TabIndex = 5
        '
        'lblUw
        '
        Me.lblUw.AutoSize = True
        Me.lblUw.Location = New System.Drawing.Point(10, 51)
        Me.lblUw.Name = "lblUw"
        Me.lblUw.Text = "U delle pareti del vespaio Uw [W/m²K]"
        '
        'txtUw
        '
        Me.txtUw.Location = New System.Drawing.Point(250, 48)
        Me.txtUw.Name = "txtUw"
        Me.txtUw.Size = New System.Drawing.Size(60, 20)
        Me.txtUw.TabIndex = 6
        '
        'lblAreaAp
        '
        Me.lblAreaAp.AutoSize = True
        Me.lblAreaAp.Location = New System.Drawing.Point(10, 77)
        Me.lblAreaAp.Name = "lblAreaAp"
        Me.lblAreaAp.Text = "Aperture di ventilazione ε [m²/m]"
        '
        'txtAreaAp
        '
        Me.txtAreaAp.Location = New System.Drawing.Point(250, 74)
        Me.txtAreaAp.Name = "txtAreaAp"
        Me.txtAreaAp.Size = New System.Drawing.Size(60, 20)
        Me.txtAreaAp.TabIndex = 7
        '
        'lblVvento
        '
        Me.lblVvento.AutoSize = True
        Me.lblVvento.Location = New System.Drawing.Point(10, 103)
        Me.lblVvento.Name = "lblVvento"
        Me.lblVvento.Text = "Velocità del vento v [m/s]"
        '
        'txtVvento
        '
        Me.txtVvento.Location = New System.Drawing.Point(250, 100)
        Me.txtVvento.Name = "txtVvento"
        Me.txtVvento.Size = New System.Drawing.Size(60, 20)
        Me.txtVvento.TabIndex = 8
        '
        'lblFw
        '
        Me.lblFw.AutoSize = True
        Me.lblFw.Location = New System.Drawing.Point(10, 129)
        Me.lblFw.Name = "lblFw"
        Me.lblFw.Text = "Fattore di schermatura del vento fw"
        '
        'txtFw
        '
        Me.txtFw.Location = New System.Drawing.Point(250, 126)
        Me.txtFw.Name = "txtFw"
        Me.txtFw.Size = New System.Drawing.Size(60, 20)
        Me.txtFw.TabIndex = 9
        '
        'grpVesp
        '
        Me.grpVesp.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHvesp, Me.txtHvesp, Me.lblUw, Me.txtUw, Me.lblAreaAp, Me.txtAreaAp, Me.lblVvento, Me.txtVvento, Me.lblFw, Me.txtFw})
        Me.grpVesp.Location = New System.Drawing.Point(12, 142)
        Me.grpVesp.Name = "grpVesp"
        Me.grpVesp.Size = New System.Drawing.Size(322, 156)
        Me.grpVesp.Text = "Vespaio aerato"
        '
        'lblUstrT
        '
        Me.lblUstrT.AutoSize = True
        Me.lblUstrT.Location = New System.Drawing.Point(10, 6)
        Me.lblUstrT.Name = "lblUstrT"
        Me.lblUstrT.Text = "U della struttura [W/m²K]"
        '
        'lblUstr
        '
        Me.lblUstr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblUstr.Location = New System.Drawing.Point(250, 6)
        Me.lblUstr.Name = "lblUstr"
        Me.lblUstr.Size = New System.Drawing.Size(60, 16)
        '
        'lblUterraT
        '
        Me.lblUterraT.AutoSize = True
        Me.lblUterraT.Location = New System.Drawing.Point(10, 30)
        Me.lblUterraT.Name = "lblUterraT"
        Me.lblUterraT.Text = "U equivalente con il terreno [W/m²K]"
        '
        'lblUterra
        '
        Me.lblUterra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblUterra.Location = New System.Drawing.Point(250, 30)
        Me.lblUterra.Name = "lblUterra"
        Me.lblUterra.Size = New System.Drawing.Size(60, 16)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(154, 58)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Location = New System.Drawing.Point(240, 58)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 26)
        Me.btnAnnulla.TabIndex = 11
        Me.btnAnnulla.Text = "Annulla"
        '
        'pnlRis
        '
        Me.pnlRis.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblUstrT, Me.lblUstr, Me.lblUterraT, Me.lblUterra, Me.btnOK, Me.btnAnnulla})
        Me.pnlRis.Location = New System.Drawing.Point(12, 300)
        Me.pnlRis.Name = "pnlRis"
        Me.pnlRis.Size = New System.Drawing.Size(322, 90)
        '
        'FrmControTerra
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(346, 400)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.grpGen, Me.grpMuro, Me.grpVesp, Me.pnlRis})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmControTerra"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Contatto con il terreno"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpGen As System.Windows.Forms.GroupBox
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents lblPerim As System.Windows.Forms.Label
    Friend WithEvents txtPerim As System.Windows.Forms.TextBox
    Friend WithEvents lblSpess As System.Windows.Forms.Label
    Friend WithEvents txtSpess As System.Windows.Forms.TextBox
    Friend WithEvents lblLambda As System.Windows.Forms.Label
    Friend WithEvents txtLambda As System.Windows.Forms.TextBox
    Friend WithEvents grpMuro As System.Windows.Forms.GroupBox
    Friend WithEvents lblProf As System.Windows.Forms.Label
    Friend WithEvents txtProf As System.Windows.Forms.TextBox
    Friend WithEvents grpVesp As System.Windows.Forms.GroupBox
    Friend WithEvents lblHvesp As System.Windows.Forms.Label
    Friend WithEvents txtHvesp As System.Windows.Forms.TextBox
    Friend WithEvents lblUw As System.Windows.Forms.Label
    Friend WithEvents txtUw As System.Windows.Forms.TextBox
    Friend WithEvents lblAreaAp As System.Windows.Forms.Label
    Friend WithEvents txtAreaAp As System.Windows.Forms.TextBox
    Friend WithEvents lblVvento As System.Windows.Forms.Label
    Friend WithEvents txtVvento As System.Windows.Forms.TextBox
    Friend WithEvents lblFw As System.Windows.Forms.Label
    Friend WithEvents txtFw As System.Windows.Forms.TextBox
    Friend WithEvents pnlRis As System.Windows.Forms.Panel
    Friend WithEvents lblUstrT As System.Windows.Forms.Label
    Friend WithEvents lblUstr As System.Windows.Forms.Label
    Friend WithEvents lblUterraT As System.Windows.Forms.Label
    Friend WithEvents lblUterra As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
