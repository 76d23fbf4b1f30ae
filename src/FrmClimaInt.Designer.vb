<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClimaInt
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
    'Può essere modificata in Progettazione Windows Form.  Non modificarla 
    'nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grpMetodo = New System.Windows.Forms.GroupBox()
        Me.rbtClassi = New System.Windows.Forms.RadioButton()
        Me.rbtFissa = New System.Windows.Forms.RadioButton()
        Me.rbtProd = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTint = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPhiI = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboClasse = New System.Windows.Forms.ComboBox()
        Me.grpProd = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtG = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtVol = New System.Windows.Forms.TextBox()
        Me.chkNconst = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtRicAria = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtRicAria1 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRicAria0 = New System.Windows.Forms.TextBox()
        Me.grpNrisc = New System.Windows.Forms.GroupBox()
        Me.cboAmbNrisc = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblBtr = New System.Windows.Forms.Label()
        Me.grdCond = New System.Windows.Forms.DataGridView()
        Me.lblCrit100 = New System.Windows.Forms.Label()
        Me.lblCrit80 = New System.Windows.Forms.Label()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grpMetodo.SuspendLayout()
        Me.grpProd.SuspendLayout()
        Me.grpNrisc.SuspendLayout()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpMetodo
        '
        Me.grpMetodo.Controls.Add(Me.rbtClassi)
        Me.grpMetodo.Controls.Add(Me.rbtFissa)
        Me.grpMetodo.Controls.Add(Me.rbtProd)
        Me.grpMetodo.Location = New System.Drawing.Point(10, 12)
        Me.grpMetodo.Name = "grpMetodo"
        Me.grpMetodo.Size = New System.Drawing.Size(255, 92)
        Me.grpMetodo.TabIndex = 0
        Me.grpMetodo.TabStop = False
        Me.grpMetodo.Text = "Umidità interna"
        '
        'rbtClassi
        '
        Me.rbtClassi.AutoSize = True
        Me.rbtClassi.Location = New System.Drawing.Point(10, 20)
        Me.rbtClassi.Name = "rbtClassi"
        Me.rbtClassi.Size = New System.Drawing.Size(216, 17)
        Me.rbtClassi.TabIndex = 1
        Me.rbtClassi.TabStop = True
        Me.rbtClassi.Tag = "0"
        Me.rbtClassi.Text = "Classi di umidità (UNI EN ISO 13788)"
        Me.rbtClassi.UseVisualStyleBackColor = True
        '
        'rbtFissa
        '
        Me.rbtFissa.AutoSize = True
        Me.rbtFissa.Location = New System.Drawing.Point(10, 43)
        Me.rbtFissa.Name = "rbtFissa"
        Me.rbtFissa.Size = New System.Drawing.Size(234, 17)
        Me.rbtFissa.TabIndex = 2
        Me.rbtFissa.TabStop = True
        Me.rbtFissa.Tag = "1"
        Me.rbtFissa.Text = "Temperatura e umidità relativa costanti"
        Me.rbtFissa.UseVisualStyleBackColor = True
        '
        'rbtProd
        '
        Me.rbtProd.AutoSize = True
        Me.rbtProd.Location = New System.Drawing.Point(10, 66)
        Me.rbtProd.Name = "rbtProd"
        Me.rbtProd.Size = New System.Drawing.Size(120, 17)
        Me.rbtProd.TabIndex = 3
        Me.rbtProd.TabStop = True
        Me.rbtProd.Tag = "2"
        Me.rbtProd.Text = "Produzione di vapore"
        Me.rbtProd.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Temperatura interna [°C]"
        '
        'txtTint
        '
        Me.txtTint.Location = New System.Drawing.Point(190, 114)
        Me.txtTint.Name = "txtTint"
        Me.txtTint.Size = New System.Drawing.Size(60, 20)
        Me.txtTint.TabIndex = 5
        Me.txtTint.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Umidità relativa interna [%]"
        '
        'txtPhiI
        '
        Me.txtPhiI.Location = New System.Drawing.Point(190, 140)
        Me.txtPhiI.Name = "txtPhiI"
        Me.txtPhiI.Size = New System.Drawing.Size(60, 20)
        Me.txtPhiI.TabIndex = 7
        Me.txtPhiI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 169)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Classe di umidità"
        '
        'cboClasse
        '
        Me.cboClasse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClasse.DropDownWidth = 380
        Me.cboClasse.FormattingEnabled = True
        Me.cboClasse.Location = New System.Drawing.Point(10, 186)
        Me.cboClasse.Name = "cboClasse"
        Me.cboClasse.Size = New System.Drawing.Size(255, 21)
        Me.cboClasse.TabIndex = 9
        '
        'grpProd
        '
        Me.grpProd.Controls.Add(Me.Label4)
        Me.grpProd.Controls.Add(Me.txtG)
        Me.grpProd.Controls.Add(Me.Label5)
        Me.grpProd.Controls.Add(Me.txtVol)
        Me.grpProd.Controls.Add(Me.chkNconst)
        Me.grpProd.Controls.Add(Me.Label6)
        Me.grpProd.Controls.Add(Me.txtRicAria)
        Me.grpProd.Controls.Add(Me.Label7)
        Me.grpProd.Controls.Add(Me.txtRicAria1)
        Me.grpProd.Controls.Add(Me.Label8)
        Me.grpProd.Controls.Add(Me.txtRicAria0)
        Me.grpProd.Location = New System.Drawing.Point(10, 218)
        Me.grpProd.Name = "grpProd"
        Me.grpProd.Size = New System.Drawing.Size(255, 176)
        Me.grpProd.TabIndex = 10
        Me.grpProd.TabStop = False
        Me.grpProd.Text = "Produzione di vapore"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(162, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Produzione di vapore [kg/h]"
        '
        'txtG
        '
        Me.txtG.Location = New System.Drawing.Point(180, 19)
        Me.txtG.Name = "txtG"
        Me.txtG.Size = New System.Drawing.Size(60, 20)
        Me.txtG.TabIndex = 12
        Me.txtG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Volume dell'ambiente [m³]"
        '
        'txtVol
        '
        Me.txtVol.Location = New System.Drawing.Point(180, 45)
        Me.txtVol.Name = "txtVol"
        Me.txtVol.Size = New System.Drawing.Size(60, 20)
        Me.txtVol.TabIndex = 14
        Me.txtVol.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkNconst
        '
        Me.chkNconst.AutoSize = True
        Me.chkNconst.Location = New System.Drawing.Point(8, 72)
        Me.chkNconst.Name = "chkNconst"
        Me.chkNconst.Size = New System.Drawing.Size(145, 17)
        Me.chkNconst.TabIndex = 15
        Me.chkNconst.Text = "Ricambio d'aria costante"
        Me.chkNconst.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Ricambi d'aria [1/h]"
        '
        'txtRicAria
        '
        Me.txtRicAria.Location = New System.Drawing.Point(180, 95)
        Me.txtRicAria.Name = "txtRicAria"
        Me.txtRicAria.Size = New System.Drawing.Size(60, 20)
        Me.txtRicAria.TabIndex = 17
        Me.txtRicAria.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 124)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Mesi di riscaldamento [1/h]"
        '
        'txtRicAria1
        '
        Me.txtRicAria1.Location = New System.Drawing.Point(180, 121)
        Me.txtRicAria1.Name = "txtRicAria1"
        Me.txtRicAria1.Size = New System.Drawing.Size(60, 20)
        Me.txtRicAria1.TabIndex = 19
        Me.txtRicAria1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Altri mesi [1/h]"
        '
        'txtRicAria0
        '
        Me.txtRicAria0.Location = New System.Drawing.Point(180, 147)
        Me.txtRicAria0.Name = "txtRicAria0"
        Me.txtRicAria0.Size = New System.Drawing.Size(60, 20)
        Me.txtRicAria0.TabIndex = 21
        Me.txtRicAria0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpNrisc
        '
        Me.grpNrisc.Controls.Add(Me.cboAmbNrisc)
        Me.grpNrisc.Controls.Add(Me.Label9)
        Me.grpNrisc.Controls.Add(Me.lblBtr)
        Me.grpNrisc.Location = New System.Drawing.Point(10, 404)
        Me.grpNrisc.Name = "grpNrisc"
        Me.grpNrisc.Size = New System.Drawing.Size(255, 82)
        Me.grpNrisc.TabIndex = 22
        Me.grpNrisc.TabStop = False
        Me.grpNrisc.Text = "Ambiente non riscaldato (UNI/TS 11300-1)"
        '
        'cboAmbNrisc
        '
        Me.cboAmbNrisc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAmbNrisc.DropDownWidth = 460
        Me.cboAmbNrisc.FormattingEnabled = True
        Me.cboAmbNrisc.Location = New System.Drawing.Point(8, 20)
        Me.cboAmbNrisc.Name = "cboAmbNrisc"
        Me.cboAmbNrisc.Size = New System.Drawing.Size(239, 21)
        Me.cboAmbNrisc.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Fattore btr"
        '
        'lblBtr
        '
        Me.lblBtr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBtr.Location = New System.Drawing.Point(180, 50)
        Me.lblBtr.Name = "lblBtr"
        Me.lblBtr.Size = New System.Drawing.Size(60, 20)
        Me.lblBtr.TabIndex = 25
        Me.lblBtr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdCond
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdCond.AllowUserToAddRows = False
        Me.grdCond.AllowUserToDeleteRows = False
        Me.grdCond.AllowUserToResizeRows = False
        Me.grdCond.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdCond.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCond.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCond.ColumnHeadersHeight = 58
        Me.grdCond.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCond.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9, Me.Column10})
        Me.grdCond.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdCond.Location = New System.Drawing.Point(276, 12)
        Me.grdCond.Name = "grdCond"
        Me.grdCond.ReadOnly = True
        Me.grdCond.RowHeadersWidth = 100
        Me.grdCond.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdCond.Size = New System.Drawing.Size(783, 340)
        Me.grdCond.TabIndex = 26
        '
        'lblCrit100
        '
        Me.lblCrit100.AutoSize = True
        Me.lblCrit100.Location = New System.Drawing.Point(276, 362)
        Me.lblCrit100.Name = "lblCrit100"
        Me.lblCrit100.Size = New System.Drawing.Size(126, 13)
        Me.lblCrit100.TabIndex = 27
        Me.lblCrit100.Text = "Condensa superficiale"
        '
        'lblCrit80
        '
        Me.lblCrit80.AutoSize = True
        Me.lblCrit80.Location = New System.Drawing.Point(276, 382)
        Me.lblCrit80.Name = "lblCrit80"
        Me.lblCrit80.Size = New System.Drawing.Size(114, 13)
        Me.lblCrit80.TabIndex = 28
        Me.lblCrit80.Text = "Formazione di muffe"
        '
        'Column1
        '
        Me.Column1.HeaderText = "Temp. esterna [°C]"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 68
        '
        'Column2
        '
        Me.Column2.HeaderText = "Pressione esterna [Pa]"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 68
        '
        'Column3
        '
        Me.Column3.HeaderText = "Umidità rel. esterna [%]"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 68
        '
        'Column4
        '
        Me.Column4.HeaderText = "Temp. interna [°C]"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 68
        '
        'Column5
        '
        Me.Column5.HeaderText = "Pressione interna [Pa]"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 68
        '
        'Column6
        '
        Me.Column6.HeaderText = "Umidità rel. interna [%]"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 68
        '
        'Column7
        '
        Me.Column7.HeaderText = "Temp. sup. minima condensa [°C]"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 68
        '
        'Column8
        '
        Me.Column8.HeaderText = "Fattore di temp. condensa"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 68
        '
        'Column9
        '
        Me.Column9.HeaderText = "Temp. sup. minima muffa [°C]"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 68
        '
        'Column10
        '
        Me.Column10.HeaderText = "Fattore di temp. muffa"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 68
        '
        'FrmClimaInt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1080, 500)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpMetodo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTint)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPhiI)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboClasse)
        Me.Controls.Add(Me.grpProd)
        Me.Controls.Add(Me.grpNrisc)
        Me.Controls.Add(Me.grdCond)
        Me.Controls.Add(Me.lblCrit100)
        Me.Controls.Add(Me.lblCrit80)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmClimaInt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati climatici interni"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.grpMetodo.ResumeLayout(False)
        Me.grpMetodo.PerformLayout()
        Me.grpProd.ResumeLayout(False)
        Me.grpProd.PerformLayout()
        Me.grpNrisc.ResumeLayout(False)
        Me.grpNrisc.PerformLayout()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpMetodo As System.Windows.Forms.GroupBox
    Friend WithEvents rbtClassi As System.Windows.Forms.RadioButton
    Friend WithEvents rbtFissa As System.Windows.Forms.RadioButton
    Friend WithEvents rbtProd As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTint As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPhiI As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboClasse As System.Windows.Forms.ComboBox
    Friend WithEvents grpProd As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtG As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtVol As System.Windows.Forms.TextBox
    Friend WithEvents chkNconst As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtRicAria As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtRicAria1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRicAria0 As System.Windows.Forms.TextBox
    Friend WithEvents grpNrisc As System.Windows.Forms.GroupBox
    Friend WithEvents cboAmbNrisc As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblBtr As System.Windows.Forms.Label
    Friend WithEvents grdCond As System.Windows.Forms.DataGridView
    Friend WithEvents lblCrit100 As System.Windows.Forms.Label
    Friend WithEvents lblCrit80 As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
