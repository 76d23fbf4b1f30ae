<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTempest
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtAlpha = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbtColScuro = New System.Windows.Forms.RadioButton()
        Me.rbtColMedio = New System.Windows.Forms.RadioButton()
        Me.rbtColChiaro = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pnlVert = New System.Windows.Forms.Panel()
        Me.rbtOrientSO = New System.Windows.Forms.RadioButton()
        Me.rbtOrientO = New System.Windows.Forms.RadioButton()
        Me.rbtOrientNO = New System.Windows.Forms.RadioButton()
        Me.rbtOrientN = New System.Windows.Forms.RadioButton()
        Me.rbtOrientNE = New System.Windows.Forms.RadioButton()
        Me.rbtOrientE = New System.Windows.Forms.RadioButton()
        Me.rbtOrientSE = New System.Windows.Forms.RadioButton()
        Me.rbtOrientS = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chkIrr = New System.Windows.Forms.CheckBox()
        Me.rbtOrientOrizz = New System.Windows.Forms.RadioButton()
        Me.grdTE = New System.Windows.Forms.DataGridView()
        Me.clnTaria = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnIrr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnTsupEst = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnTsupInt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picTemp = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlNero = New System.Windows.Forms.Panel()
        Me.pnlVerde = New System.Windows.Forms.Panel()
        Me.pnlRosso = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnDina = New System.Windows.Forms.Button()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnlVert.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtAlpha)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(20, 263)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(372, 144)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Superficie esterna"
        '
        'txtAlpha
        '
        Me.txtAlpha.Location = New System.Drawing.Point(245, 101)
        Me.txtAlpha.Name = "txtAlpha"
        Me.txtAlpha.Size = New System.Drawing.Size(50, 20)
        Me.txtAlpha.TabIndex = 16
        Me.txtAlpha.Text = "0.6"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbtColScuro)
        Me.GroupBox4.Controls.Add(Me.rbtColMedio)
        Me.GroupBox4.Controls.Add(Me.rbtColChiaro)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(68, 30)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(237, 48)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Colore"
        '
        'rbtColScuro
        '
        Me.rbtColScuro.AutoSize = True
        Me.rbtColScuro.Location = New System.Drawing.Point(171, 19)
        Me.rbtColScuro.Name = "rbtColScuro"
        Me.rbtColScuro.Size = New System.Drawing.Size(51, 17)
        Me.rbtColScuro.TabIndex = 2
        Me.rbtColScuro.Tag = "0.9"
        Me.rbtColScuro.Text = "scuro"
        Me.rbtColScuro.UseVisualStyleBackColor = True
        '
        'rbtColMedio
        '
        Me.rbtColMedio.AutoSize = True
        Me.rbtColMedio.Checked = True
        Me.rbtColMedio.Location = New System.Drawing.Point(93, 19)
        Me.rbtColMedio.Name = "rbtColMedio"
        Me.rbtColMedio.Size = New System.Drawing.Size(53, 17)
        Me.rbtColMedio.TabIndex = 1
        Me.rbtColMedio.TabStop = True
        Me.rbtColMedio.Tag = "0.6"
        Me.rbtColMedio.Text = "medio"
        Me.rbtColMedio.UseVisualStyleBackColor = True
        '
        'rbtColChiaro
        '
        Me.rbtColChiaro.AutoSize = True
        Me.rbtColChiaro.Location = New System.Drawing.Point(14, 19)
        Me.rbtColChiaro.Name = "rbtColChiaro"
        Me.rbtColChiaro.Size = New System.Drawing.Size(54, 17)
        Me.rbtColChiaro.TabIndex = 0
        Me.rbtColChiaro.Tag = "0.3"
        Me.rbtColChiaro.Text = "chiaro"
        Me.rbtColChiaro.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label7.Location = New System.Drawing.Point(77, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "a"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(92, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(147, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Fattore di assorbimento solare"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pnlVert)
        Me.GroupBox1.Controls.Add(Me.chkIrr)
        Me.GroupBox1.Controls.Add(Me.rbtOrientOrizz)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 25)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(372, 228)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Orientamento"
        '
        'pnlVert
        '
        Me.pnlVert.Controls.Add(Me.rbtOrientSO)
        Me.pnlVert.Controls.Add(Me.rbtOrientO)
        Me.pnlVert.Controls.Add(Me.rbtOrientNO)
        Me.pnlVert.Controls.Add(Me.rbtOrientN)
        Me.pnlVert.Controls.Add(Me.rbtOrientNE)
        Me.pnlVert.Controls.Add(Me.rbtOrientE)
        Me.pnlVert.Controls.Add(Me.rbtOrientSE)
        Me.pnlVert.Controls.Add(Me.rbtOrientS)
        Me.pnlVert.Controls.Add(Me.PictureBox1)
        Me.pnlVert.Location = New System.Drawing.Point(7, 16)
        Me.pnlVert.Name = "pnlVert"
        Me.pnlVert.Size = New System.Drawing.Size(238, 204)
        Me.pnlVert.TabIndex = 11
        '
        'rbtOrientSO
        '
        Me.rbtOrientSO.AutoSize = True
        Me.rbtOrientSO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtOrientSO.Location = New System.Drawing.Point(30, 156)
        Me.rbtOrientSO.Name = "rbtOrientSO"
        Me.rbtOrientSO.Size = New System.Drawing.Size(40, 17)
        Me.rbtOrientSO.TabIndex = 8
        Me.rbtOrientSO.TabStop = True
        Me.rbtOrientSO.Tag = "8"
        Me.rbtOrientSO.Text = "SO"
        Me.rbtOrientSO.UseVisualStyleBackColor = True
        '
        'rbtOrientO
        '
        Me.rbtOrientO.AutoSize = True
        Me.rbtOrientO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtOrientO.Location = New System.Drawing.Point(12, 98)
        Me.rbtOrientO.Name = "rbtOrientO"
        Me.rbtOrientO.Size = New System.Drawing.Size(33, 17)
        Me.rbtOrientO.TabIndex = 7
        Me.rbtOrientO.TabStop = True
        Me.rbtOrientO.Tag = "7"
        Me.rbtOrientO.Text = "O"
        Me.rbtOrientO.UseVisualStyleBackColor = True
        '
        'rbtOrientNO
        '
        Me.rbtOrientNO.AutoSize = True
        Me.rbtOrientNO.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbtOrientNO.Location = New System.Drawing.Point(30, 41)
        Me.rbtOrientNO.Name = "rbtOrientNO"
        Me.rbtOrientNO.Size = New System.Drawing.Size(41, 17)
        Me.rbtOrientNO.TabIndex = 6
        Me.rbtOrientNO.TabStop = True
        Me.rbtOrientNO.Tag = "6"
        Me.rbtOrientNO.Text = "NO"
        Me.rbtOrientNO.UseVisualStyleBackColor = True
        '
        'rbtOrientN
        '
        Me.rbtOrientN.AutoSize = True
        Me.rbtOrientN.Location = New System.Drawing.Point(115, 13)
        Me.rbtOrientN.Name = "rbtOrientN"
        Me.rbtOrientN.Size = New System.Drawing.Size(33, 17)
        Me.rbtOrientN.TabIndex = 5
        Me.rbtOrientN.TabStop = True
        Me.rbtOrientN.Tag = "5"
        Me.rbtOrientN.Text = "N"
        Me.rbtOrientN.UseVisualStyleBackColor = True
        '
        'rbtOrientNE
        '
        Me.rbtOrientNE.AutoSize = True
        Me.rbtOrientNE.Location = New System.Drawing.Point(177, 41)
        Me.rbtOrientNE.Name = "rbtOrientNE"
        Me.rbtOrientNE.Size = New System.Drawing.Size(40, 17)
        Me.rbtOrientNE.TabIndex = 4
        Me.rbtOrientNE.TabStop = True
        Me.rbtOrientNE.Tag = "4"
        Me.rbtOrientNE.Text = "NE"
        Me.rbtOrientNE.UseVisualStyleBackColor = True
        '
        'rbtOrientE
        '
        Me.rbtOrientE.AutoSize = True
        Me.rbtOrientE.Location = New System.Drawing.Point(200, 98)
        Me.rbtOrientE.Name = "rbtOrientE"
        Me.rbtOrientE.Size = New System.Drawing.Size(32, 17)
        Me.rbtOrientE.TabIndex = 3
        Me.rbtOrientE.TabStop = True
        Me.rbtOrientE.Tag = "3"
        Me.rbtOrientE.Text = "E"
        Me.rbtOrientE.UseVisualStyleBackColor = True
        '
        'rbtOrientSE
        '
        Me.rbtOrientSE.AutoSize = True
        Me.rbtOrientSE.Location = New System.Drawing.Point(177, 156)
        Me.rbtOrientSE.Name = "rbtOrientSE"
        Me.rbtOrientSE.Size = New System.Drawing.Size(39, 17)
        Me.rbtOrientSE.TabIndex = 2
        Me.rbtOrientSE.TabStop = True
        Me.rbtOrientSE.Tag = "2"
        Me.rbtOrientSE.Text = "SE"
        Me.rbtOrientSE.UseVisualStyleBackColor = True
        '
        'rbtOrientS
        '
        Me.rbtOrientS.AutoSize = True
        Me.rbtOrientS.Checked = True
        Me.rbtOrientS.Location = New System.Drawing.Point(115, 181)
        Me.rbtOrientS.Name = "rbtOrientS"
        Me.rbtOrientS.Size = New System.Drawing.Size(32, 17)
        Me.rbtOrientS.TabIndex = 1
        Me.rbtOrientS.TabStop = True
        Me.rbtOrientS.Tag = "1"
        Me.rbtOrientS.Text = "S"
        Me.rbtOrientS.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.orient
        Me.PictureBox1.Location = New System.Drawing.Point(46, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'chkIrr
        '
        Me.chkIrr.AutoSize = True
        Me.chkIrr.Location = New System.Drawing.Point(264, 166)
        Me.chkIrr.Name = "chkIrr"
        Me.chkIrr.Size = New System.Drawing.Size(90, 30)
        Me.chkIrr.TabIndex = 10
        Me.chkIrr.Text = "Irraggiamento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nullo"
        Me.chkIrr.UseVisualStyleBackColor = True
        '
        'rbtOrientOrizz
        '
        Me.rbtOrientOrizz.AutoSize = True
        Me.rbtOrientOrizz.Location = New System.Drawing.Point(264, 114)
        Me.rbtOrientOrizz.Name = "rbtOrientOrizz"
        Me.rbtOrientOrizz.Size = New System.Drawing.Size(77, 17)
        Me.rbtOrientOrizz.TabIndex = 9
        Me.rbtOrientOrizz.TabStop = True
        Me.rbtOrientOrizz.Tag = "0"
        Me.rbtOrientOrizz.Text = "Orizzontale"
        Me.rbtOrientOrizz.UseVisualStyleBackColor = True
        '
        'grdTE
        '
        Me.grdTE.AllowUserToAddRows = False
        Me.grdTE.AllowUserToDeleteRows = False
        Me.grdTE.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdTE.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTE.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clnTaria, Me.clnIrr, Me.clnTsupEst, Me.clnTsupInt})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdTE.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdTE.Location = New System.Drawing.Point(433, 29)
        Me.grdTE.Name = "grdTE"
        Me.grdTE.ReadOnly = True
        Me.grdTE.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdTE.Size = New System.Drawing.Size(559, 593)
        Me.grdTE.TabIndex = 17
        '
        'clnTaria
        '
        Me.clnTaria.HeaderText = "Temperatura aria esterna [°C]"
        Me.clnTaria.Name = "clnTaria"
        Me.clnTaria.ReadOnly = True
        Me.clnTaria.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTaria.Width = 80
        '
        'clnIrr
        '
        Me.clnIrr.HeaderText = "Irradianza [W/m²]"
        Me.clnIrr.Name = "clnIrr"
        Me.clnIrr.ReadOnly = True
        Me.clnIrr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnIrr.Width = 80
        '
        'clnTsupEst
        '
        Me.clnTsupEst.HeaderText = "Temperatura superficiale esterna [°C]"
        Me.clnTsupEst.Name = "clnTsupEst"
        Me.clnTsupEst.ReadOnly = True
        Me.clnTsupEst.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTsupEst.Width = 80
        '
        'clnTsupInt
        '
        Me.clnTsupInt.HeaderText = "Temperatura attenuata [°C]"
        Me.clnTsupInt.Name = "clnTsupInt"
        Me.clnTsupInt.ReadOnly = True
        Me.clnTsupInt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTsupInt.Width = 80
        '
        'picTemp
        '
        Me.picTemp.Location = New System.Drawing.Point(21, 464)
        Me.picTemp.Name = "picTemp"
        Me.picTemp.Size = New System.Drawing.Size(400, 300)
        Me.picTemp.TabIndex = 18
        Me.picTemp.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 445)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(253, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Effetti di attenuazione e sfasamento"
        '
        'pnlNero
        '
        Me.pnlNero.BackColor = System.Drawing.Color.Black
        Me.pnlNero.Location = New System.Drawing.Point(450, 655)
        Me.pnlNero.Name = "pnlNero"
        Me.pnlNero.Size = New System.Drawing.Size(100, 2)
        Me.pnlNero.TabIndex = 20
        '
        'pnlVerde
        '
        Me.pnlVerde.BackColor = System.Drawing.Color.Green
        Me.pnlVerde.Location = New System.Drawing.Point(450, 698)
        Me.pnlVerde.Name = "pnlVerde"
        Me.pnlVerde.Size = New System.Drawing.Size(100, 2)
        Me.pnlVerde.TabIndex = 21
        '
        'pnlRosso
        '
        Me.pnlRosso.BackColor = System.Drawing.Color.Red
        Me.pnlRosso.Location = New System.Drawing.Point(450, 677)
        Me.pnlRosso.Name = "pnlRosso"
        Me.pnlRosso.Size = New System.Drawing.Size(100, 2)
        Me.pnlRosso.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(563, 648)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(163, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Temperatura dell'aria esterna [°C]"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(563, 671)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(181, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Temperatura superficiale esterna [°C]"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(563, 693)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(135, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Temperatura attenuata [°C]"
        '
        'btnDina
        '
        Me.btnDina.Location = New System.Drawing.Point(341, 418)
        Me.btnDina.Name = "btnDina"
        Me.btnDina.Size = New System.Drawing.Size(80, 40)
        Me.btnDina.TabIndex = 26
        Me.btnDina.Text = "Analisi dinamica"
        Me.btnDina.UseVisualStyleBackColor = True
        Me.btnDina.Visible = False
        '
        'frmTempest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1284, 1002)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDina)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pnlRosso)
        Me.Controls.Add(Me.pnlVerde)
        Me.Controls.Add(Me.pnlNero)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picTemp)
        Me.Controls.Add(Me.grdTE)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "frmTempest"
        Me.Text = "Verifica inerziale estiva"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlVert.ResumeLayout(False)
        Me.pnlVert.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTemp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtAlpha As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents rbtColScuro As RadioButton
    Friend WithEvents rbtColMedio As RadioButton
    Friend WithEvents rbtColChiaro As RadioButton
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents rbtOrientNO As RadioButton
    Friend WithEvents rbtOrientN As RadioButton
    Friend WithEvents rbtOrientNE As RadioButton
    Friend WithEvents rbtOrientE As RadioButton
    Friend WithEvents rbtOrientSE As RadioButton
    Friend WithEvents rbtOrientS As RadioButton
    Friend WithEvents rbtOrientSO As RadioButton
    Friend WithEvents rbtOrientO As RadioButton
    Friend WithEvents rbtOrientOrizz As RadioButton
    Friend WithEvents grdTE As DataGridView
    Friend WithEvents chkIrr As CheckBox
    Friend WithEvents picTemp As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlNero As Panel
    Friend WithEvents pnlVerde As Panel
    Friend WithEvents pnlRosso As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents clnTaria As DataGridViewTextBoxColumn
    Friend WithEvents clnIrr As DataGridViewTextBoxColumn
    Friend WithEvents clnTsupEst As DataGridViewTextBoxColumn
    Friend WithEvents clnTsupInt As DataGridViewTextBoxColumn
    Friend WithEvents btnDina As Button
    Friend WithEvents pnlVert As Panel
End Class
