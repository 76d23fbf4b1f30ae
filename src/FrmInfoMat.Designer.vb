<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfoMat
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicOpera = New System.Windows.Forms.PictureBox()
        Me.PicNuovo = New System.Windows.Forms.PictureBox()
        Me.RbtMatNuovi = New System.Windows.Forms.RadioButton()
        Me.RbtMatOpera = New System.Windows.Forms.RadioButton()
        Me.BtnOk = New System.Windows.Forms.Button()
        CType(Me.PicOpera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicNuovo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicOpera
        '
        Me.PicOpera.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicOpera.Image = Global.PridaVex.My.Resources.Resources.matOpera
        Me.PicOpera.Location = New System.Drawing.Point(12, 42)
        Me.PicOpera.Name = "PicOpera"
        Me.PicOpera.Size = New System.Drawing.Size(668, 348)
        Me.PicOpera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicOpera.TabIndex = 0
        Me.PicOpera.TabStop = False
        Me.PicOpera.Visible = False
        '
        'PicNuovo
        '
        Me.PicNuovo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicNuovo.Image = Global.PridaVex.My.Resources.Resources.matNuovo
        Me.PicNuovo.Location = New System.Drawing.Point(12, 42)
        Me.PicNuovo.Name = "PicNuovo"
        Me.PicNuovo.Size = New System.Drawing.Size(668, 348)
        Me.PicNuovo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicNuovo.TabIndex = 1
        Me.PicNuovo.TabStop = False
        '
        'RbtMatNuovi
        '
        Me.RbtMatNuovi.AutoSize = True
        Me.RbtMatNuovi.Checked = True
        Me.RbtMatNuovi.Location = New System.Drawing.Point(12, 12)
        Me.RbtMatNuovi.Name = "RbtMatNuovi"
        Me.RbtMatNuovi.Size = New System.Drawing.Size(168, 17)
        Me.RbtMatNuovi.TabIndex = 2
        Me.RbtMatNuovi.TabStop = True
        Me.RbtMatNuovi.Tag = "1"
        Me.RbtMatNuovi.Text = "Materiali di nuova installazione"
        Me.RbtMatNuovi.UseVisualStyleBackColor = True
        '
        'RbtMatOpera
        '
        Me.RbtMatOpera.AutoSize = True
        Me.RbtMatOpera.Location = New System.Drawing.Point(199, 12)
        Me.RbtMatOpera.Name = "RbtMatOpera"
        Me.RbtMatOpera.Size = New System.Drawing.Size(122, 17)
        Me.RbtMatOpera.TabIndex = 3
        Me.RbtMatOpera.Tag = "2"
        Me.RbtMatOpera.Text = "Materiali già in opera"
        Me.RbtMatOpera.UseVisualStyleBackColor = True
        '
        'BtnOk
        '
        Me.BtnOk.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnOk.Location = New System.Drawing.Point(309, 396)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(80, 40)
        Me.BtnOk.TabIndex = 4
        Me.BtnOk.Text = "Esci"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'FrmInfoMat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(692, 447)
        Me.Controls.Add(Me.BtnOk)
        Me.Controls.Add(Me.RbtMatOpera)
        Me.Controls.Add(Me.RbtMatNuovi)
        Me.Controls.Add(Me.PicOpera)
        Me.Controls.Add(Me.PicNuovo)
        Me.Name = "FrmInfoMat"
        Me.Text = "Schema per la determinazione dei valori di riferimento in accordo con UNI 103" & _
    "51:2015"
        CType(Me.PicOpera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicNuovo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicOpera As System.Windows.Forms.PictureBox
    Friend WithEvents PicNuovo As System.Windows.Forms.PictureBox
    Friend WithEvents RbtMatNuovi As System.Windows.Forms.RadioButton
    Friend WithEvents RbtMatOpera As System.Windows.Forms.RadioButton
    Friend WithEvents BtnOk As Button
End Class
