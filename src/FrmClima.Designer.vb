<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClima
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboComune = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAlt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGG = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTprog = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblIms = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTmeR = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grdCli = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblZona = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblDrisc = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblTme = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cboProv = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.lblLatGr = New System.Windows.Forms.Label()
        Me.lblLatPr = New System.Windows.Forms.Label()
        Me.lblLongGr = New System.Windows.Forms.Label()
        Me.lblLongPr = New System.Windows.Forms.Label()
        Me.lblProv = New System.Windows.Forms.Label()
        Me.grdIrr = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblIrrOra = New System.Windows.Forms.Label()
        Me.cboProv2 = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rbtNorma94 = New System.Windows.Forms.RadioButton()
        Me.rbtNorma16 = New System.Windows.Forms.RadioButton()
        Me.grpGG = New System.Windows.Forms.GroupBox()
        Me.rbtGGdpr = New System.Windows.Forms.RadioButton()
        Me.rbtGGnorma = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RbtTipoProg3 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg2 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg1 = New System.Windows.Forms.RadioButton()
        Me.PnlLimDetr = New System.Windows.Forms.Panel()
        Me.GrdUdetr = New System.Windows.Forms.DataGridView()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PnlLimNuovo = New System.Windows.Forms.Panel()
        Me.grdUrif = New System.Windows.Forms.DataGridView()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblLeggeRif = New System.Windows.Forms.Label()
        Me.PnlLimEsist = New System.Windows.Forms.Panel()
        Me.grdUlim = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblLeggeLim = New System.Windows.Forms.Label()
        CType(Me.grdCli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGG.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.PnlLimDetr.SuspendLayout()
        CType(Me.GrdUdetr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLimNuovo.SuspendLayout()
        CType(Me.grdUrif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlLimEsist.SuspendLayout()
        CType(Me.grdUlim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Comuni della provincia  di"
        '
        'cboComune
        '
        Me.cboComune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComune.FormattingEnabled = True
        Me.cboComune.Location = New System.Drawing.Point(13, 138)
        Me.cboComune.Name = "cboComune"
        Me.cboComune.Size = New System.Drawing.Size(240, 21)
        Me.cboComune.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(81, 301)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Altitudine s.l.m."
        '
        'txtAlt
        '
        Me.txtAlt.Location = New System.Drawing.Point(168, 302)
        Me.txtAlt.Name = "txtAlt"
        Me.txtAlt.Size = New System.Drawing.Size(50, 20)
        Me.txtAlt.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(224, 301)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "m"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(94, 455)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Gradi giorno"
        '
        'lblGG
        '
        Me.lblGG.BackColor = System.Drawing.SystemColors.Control
        Me.lblGG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGG.Location = New System.Drawing.Point(168, 450)
        Me.lblGG.Name = "lblGG"
        Me.lblGG.Size = New System.Drawing.Size(50, 20)
        Me.lblGG.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(96, 266)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Longitudine"
        '
        'lblTprog
        '
        Me.lblTprog.BackColor = System.Drawing.SystemColors.Control
        Me.lblTprog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTprog.Location = New System.Drawing.Point(168, 339)
        Me.lblTprog.Name = "lblTprog"
        Me.lblTprog.Size = New System.Drawing.Size(50, 20)
        Me.lblTprog.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(91, 334)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 26)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Temperatura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di progetto"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(224, 342)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "°C"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(224, 566)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "W/m²"
        '
        'lblIms
        '
        Me.lblIms.BackColor = System.Drawing.SystemColors.Control
        Me.lblIms.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIms.Location = New System.Drawing.Point(168, 561)
        Me.lblIms.Name = "lblIms"
        Me.lblIms.Size = New System.Drawing.Size(50, 20)
        Me.lblIms.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 555)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(132, 26)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Irradianza media del mese " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di massima insolazione"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(224, 416)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "°C"
        '
        'lblTmeR
        '
        Me.lblTmeR.BackColor = System.Drawing.SystemColors.Control
        Me.lblTmeR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTmeR.Location = New System.Drawing.Point(168, 413)
        Me.lblTmeR.Name = "lblTmeR"
        Me.lblTmeR.Size = New System.Drawing.Size(50, 20)
        Me.lblTmeR.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(32, 407)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(126, 26)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Temperatura media" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "stagione di riscaldamento"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdCli
        '
        Me.grdCli.AllowUserToAddRows = False
        Me.grdCli.AllowUserToDeleteRows = False
        Me.grdCli.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdCli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdCli.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdCli.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCli.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCli.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCli.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column12, Me.Column13, Me.Column2, Me.Column11, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdCli.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdCli.GridColor = System.Drawing.Color.White
        Me.grdCli.Location = New System.Drawing.Point(276, 12)
        Me.grdCli.Name = "grdCli"
        Me.grdCli.ReadOnly = True
        Me.grdCli.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grdCli.RowHeadersWidth = 100
        Me.grdCli.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grdCli.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdCli.Size = New System.Drawing.Size(417, 330)
        Me.grdCli.TabIndex = 21
        '
        'Column1
        '
        Me.Column1.HeaderText = "Temperatura [°C]"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 60
        '
        'Column12
        '
        Me.Column12.HeaderText = "Pressione [Pa]"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 60
        '
        'Column13
        '
        Me.Column13.HeaderText = "Umidità rel. [%]"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "Irradiazione orizz. giornaliera [kWh/m²]"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 60
        '
        'Column11
        '
        Me.Column11.HeaderText = "Velocità del vento [m/s]"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "SUD"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Visible = False
        Me.Column3.Width = 60
        '
        'Column4
        '
        Me.Column4.HeaderText = "SE-SO"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Visible = False
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "E-O"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Visible = False
        Me.Column5.Width = 60
        '
        'Column6
        '
        Me.Column6.HeaderText = "NE-NO"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Visible = False
        Me.Column6.Width = 60
        '
        'Column7
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column7.HeaderText = "NORD"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Visible = False
        Me.Column7.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = "Diffusa"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Visible = False
        Me.Column8.Width = 60
        '
        'lblZona
        '
        Me.lblZona.BackColor = System.Drawing.SystemColors.Control
        Me.lblZona.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZona.Location = New System.Drawing.Point(168, 487)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(50, 20)
        Me.lblZona.TabIndex = 25
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(82, 492)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 13)
        Me.Label17.TabIndex = 24
        Me.Label17.Text = "Zona climatica"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(224, 529)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "giorni"
        '
        'lblDrisc
        '
        Me.lblDrisc.BackColor = System.Drawing.SystemColors.Control
        Me.lblDrisc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDrisc.Location = New System.Drawing.Point(168, 524)
        Me.lblDrisc.Name = "lblDrisc"
        Me.lblDrisc.Size = New System.Drawing.Size(50, 20)
        Me.lblDrisc.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(51, 522)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 26)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Durata della stagione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di riscaldamento"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(224, 379)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "°C"
        '
        'lblTme
        '
        Me.lblTme.BackColor = System.Drawing.SystemColors.Control
        Me.lblTme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTme.Location = New System.Drawing.Point(168, 376)
        Me.lblTme.Name = "lblTme"
        Me.lblTme.Size = New System.Drawing.Size(50, 20)
        Me.lblTme.TabIndex = 36
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(82, 372)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 26)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Temperatura" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "media annuale"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(105, 231)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(53, 13)
        Me.Label24.TabIndex = 38
        Me.Label24.Text = "Latitudine"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(187, 231)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 13)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "°"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(217, 231)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(9, 13)
        Me.Label25.TabIndex = 44
        Me.Label25.Text = "'"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(217, 268)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(9, 13)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "'"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(187, 268)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(11, 13)
        Me.Label27.TabIndex = 45
        Me.Label27.Text = "°"
        '
        'cboProv
        '
        Me.cboProv.BackColor = System.Drawing.SystemColors.Window
        Me.cboProv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboProv.FormattingEnabled = True
        Me.cboProv.Location = New System.Drawing.Point(13, 75)
        Me.cboProv.Name = "cboProv"
        Me.cboProv.Size = New System.Drawing.Size(240, 21)
        Me.cboProv.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(130, 13)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Provincia di appartenenza"
        '
        'lblLatGr
        '
        Me.lblLatGr.BackColor = System.Drawing.SystemColors.Control
        Me.lblLatGr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLatGr.Location = New System.Drawing.Point(170, 230)
        Me.lblLatGr.Name = "lblLatGr"
        Me.lblLatGr.Size = New System.Drawing.Size(21, 20)
        Me.lblLatGr.TabIndex = 49
        '
        'lblLatPr
        '
        Me.lblLatPr.BackColor = System.Drawing.SystemColors.Control
        Me.lblLatPr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLatPr.Location = New System.Drawing.Point(197, 230)
        Me.lblLatPr.Name = "lblLatPr"
        Me.lblLatPr.Size = New System.Drawing.Size(21, 20)
        Me.lblLatPr.TabIndex = 50
        '
        'lblLongGr
        '
        Me.lblLongGr.BackColor = System.Drawing.SystemColors.Control
        Me.lblLongGr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLongGr.Location = New System.Drawing.Point(170, 265)
        Me.lblLongGr.Name = "lblLongGr"
        Me.lblLongGr.Size = New System.Drawing.Size(21, 20)
        Me.lblLongGr.TabIndex = 51
        '
        'lblLongPr
        '
        Me.lblLongPr.BackColor = System.Drawing.SystemColors.Control
        Me.lblLongPr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLongPr.Location = New System.Drawing.Point(197, 265)
        Me.lblLongPr.Name = "lblLongPr"
        Me.lblLongPr.Size = New System.Drawing.Size(21, 20)
        Me.lblLongPr.TabIndex = 52
        '
        'lblProv
        '
        Me.lblProv.AutoSize = True
        Me.lblProv.Location = New System.Drawing.Point(10, 122)
        Me.lblProv.Name = "lblProv"
        Me.lblProv.Size = New System.Drawing.Size(0, 13)
        Me.lblProv.TabIndex = 53
        '
        'grdIrr
        '
        Me.grdIrr.AllowUserToAddRows = False
        Me.grdIrr.AllowUserToDeleteRows = False
        Me.grdIrr.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIrr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdIrr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIrr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column15, Me.Column16, Me.Column17, Me.Column18, Me.Column19, Me.Column20, Me.Column21, Me.Column22, Me.Column23})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdIrr.DefaultCellStyle = DataGridViewCellStyle6
        Me.grdIrr.Location = New System.Drawing.Point(276, 371)
        Me.grdIrr.Name = "grdIrr"
        Me.grdIrr.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIrr.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdIrr.RowHeadersWidth = 100
        Me.grdIrr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdIrr.RowTemplate.Height = 18
        Me.grdIrr.Size = New System.Drawing.Size(754, 485)
        Me.grdIrr.TabIndex = 54
        '
        'Column14
        '
        Me.Column14.HeaderText = "T [°C]"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 60
        '
        'Column15
        '
        Me.Column15.HeaderText = "Orizz."
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 60
        '
        'Column16
        '
        Me.Column16.HeaderText = "Sud"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column16.Width = 60
        '
        'Column17
        '
        Me.Column17.HeaderText = "SE"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column17.Width = 60
        '
        'Column18
        '
        Me.Column18.HeaderText = "Est"
        Me.Column18.Name = "Column18"
        Me.Column18.ReadOnly = True
        Me.Column18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column18.Width = 60
        '
        'Column19
        '
        Me.Column19.HeaderText = "NE"
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        Me.Column19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column19.Width = 60
        '
        'Column20
        '
        Me.Column20.HeaderText = "Nord"
        Me.Column20.Name = "Column20"
        Me.Column20.ReadOnly = True
        Me.Column20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column20.Width = 60
        '
        'Column21
        '
        Me.Column21.HeaderText = "NO"
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column21.Width = 60
        '
        'Column22
        '
        Me.Column22.HeaderText = "Ovest"
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column22.Width = 60
        '
        'Column23
        '
        Me.Column23.HeaderText = "SO"
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column23.Width = 60
        '
        'lblIrrOra
        '
        Me.lblIrrOra.BackColor = System.Drawing.SystemColors.Control
        Me.lblIrrOra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIrrOra.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIrrOra.Location = New System.Drawing.Point(436, 351)
        Me.lblIrrOra.Name = "lblIrrOra"
        Me.lblIrrOra.Size = New System.Drawing.Size(540, 20)
        Me.lblIrrOra.TabIndex = 55
        Me.lblIrrOra.Text = "Irradianza oraria del giorno di massima insolazione [W/m²]"
        Me.lblIrrOra.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboProv2
        '
        Me.cboProv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProv2.FormattingEnabled = True
        Me.cboProv2.Location = New System.Drawing.Point(13, 196)
        Me.cboProv2.Name = "cboProv2"
        Me.cboProv2.Size = New System.Drawing.Size(240, 21)
        Me.cboProv2.TabIndex = 61
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 26)
        Me.Label9.TabIndex = 60
        Me.Label9.Text = "Provincia di riferimento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per il calcolo dei dati climatici"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(226, 25)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Dati climatici esterni" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'rbtNorma94
        '
        Me.rbtNorma94.AutoSize = True
        Me.rbtNorma94.Location = New System.Drawing.Point(16, 43)
        Me.rbtNorma94.Name = "rbtNorma94"
        Me.rbtNorma94.Size = New System.Drawing.Size(104, 17)
        Me.rbtNorma94.TabIndex = 65
        Me.rbtNorma94.TabStop = True
        Me.rbtNorma94.Tag = "0"
        Me.rbtNorma94.Text = "UNI 10349:1994"
        Me.rbtNorma94.UseVisualStyleBackColor = True
        '
        'rbtNorma16
        '
        Me.rbtNorma16.AutoSize = True
        Me.rbtNorma16.Location = New System.Drawing.Point(16, 20)
        Me.rbtNorma16.Name = "rbtNorma16"
        Me.rbtNorma16.Size = New System.Drawing.Size(104, 17)
        Me.rbtNorma16.TabIndex = 64
        Me.rbtNorma16.TabStop = True
        Me.rbtNorma16.Tag = "1"
        Me.rbtNorma16.Text = "UNI 10349:2016"
        Me.rbtNorma16.UseVisualStyleBackColor = True
        '
        'grpGG
        '
        Me.grpGG.Controls.Add(Me.rbtGGdpr)
        Me.grpGG.Controls.Add(Me.rbtGGnorma)
        Me.grpGG.Location = New System.Drawing.Point(64, 678)
        Me.grpGG.Name = "grpGG"
        Me.grpGG.Size = New System.Drawing.Size(158, 70)
        Me.grpGG.TabIndex = 71
        Me.grpGG.TabStop = False
        Me.grpGG.Text = "Fonte dei gradi giorno"
        '
        'rbtGGdpr
        '
        Me.rbtGGdpr.AutoSize = True
        Me.rbtGGdpr.Location = New System.Drawing.Point(16, 20)
        Me.rbtGGdpr.Name = "rbtGGdpr"
        Me.rbtGGdpr.Size = New System.Drawing.Size(86, 17)
        Me.rbtGGdpr.TabIndex = 65
        Me.rbtGGdpr.TabStop = True
        Me.rbtGGdpr.Tag = "0"
        Me.rbtGGdpr.Text = "DPR 412/93"
        Me.rbtGGdpr.UseVisualStyleBackColor = True
        '
        'rbtGGnorma
        '
        Me.rbtGGnorma.AutoSize = True
        Me.rbtGGnorma.Location = New System.Drawing.Point(16, 42)
        Me.rbtGGnorma.Name = "rbtGGnorma"
        Me.rbtGGnorma.Size = New System.Drawing.Size(104, 17)
        Me.rbtGGnorma.TabIndex = 64
        Me.rbtGGnorma.TabStop = True
        Me.rbtGGnorma.Tag = "1"
        Me.rbtGGnorma.Text = "UNI 10349:2016"
        Me.rbtGGnorma.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtNorma94)
        Me.GroupBox1.Controls.Add(Me.rbtNorma16)
        Me.GroupBox1.Location = New System.Drawing.Point(64, 602)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 70)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fonte dei dati climatici"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RbtTipoProg3)
        Me.GroupBox2.Controls.Add(Me.RbtTipoProg2)
        Me.GroupBox2.Controls.Add(Me.RbtTipoProg1)
        Me.GroupBox2.Location = New System.Drawing.Point(703, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(498, 54)
        Me.GroupBox2.TabIndex = 84
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo di progetto"
        '
        'RbtTipoProg3
        '
        Me.RbtTipoProg3.AutoSize = True
        Me.RbtTipoProg3.Location = New System.Drawing.Point(308, 18)
        Me.RbtTipoProg3.Name = "RbtTipoProg3"
        Me.RbtTipoProg3.Size = New System.Drawing.Size(153, 30)
        Me.RbtTipoProg3.TabIndex = 3
        Me.RbtTipoProg3.TabStop = True
        Me.RbtTipoProg3.Tag = "3"
        Me.RbtTipoProg3.Text = "Ristrutturazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "con accesso alle detrazioni"
        Me.RbtTipoProg3.UseVisualStyleBackColor = True
        '
        'RbtTipoProg2
        '
        Me.RbtTipoProg2.AutoSize = True
        Me.RbtTipoProg2.Location = New System.Drawing.Point(167, 25)
        Me.RbtTipoProg2.Name = "RbtTipoProg2"
        Me.RbtTipoProg2.Size = New System.Drawing.Size(98, 17)
        Me.RbtTipoProg2.TabIndex = 1
        Me.RbtTipoProg2.TabStop = True
        Me.RbtTipoProg2.Tag = "2"
        Me.RbtTipoProg2.Text = "Ristrutturazione"
        Me.RbtTipoProg2.UseVisualStyleBackColor = True
        '
        'RbtTipoProg1
        '
        Me.RbtTipoProg1.AutoSize = True
        Me.RbtTipoProg1.Location = New System.Drawing.Point(22, 25)
        Me.RbtTipoProg1.Name = "RbtTipoProg1"
        Me.RbtTipoProg1.Size = New System.Drawing.Size(114, 17)
        Me.RbtTipoProg1.TabIndex = 0
        Me.RbtTipoProg1.TabStop = True
        Me.RbtTipoProg1.Tag = "1"
        Me.RbtTipoProg1.Text = "Nuova costruzione"
        Me.RbtTipoProg1.UseVisualStyleBackColor = True
        '
        'PnlLimDetr
        '
        Me.PnlLimDetr.Controls.Add(Me.GrdUdetr)
        Me.PnlLimDetr.Controls.Add(Me.Label19)
        Me.PnlLimDetr.Location = New System.Drawing.Point(703, 200)
        Me.PnlLimDetr.Name = "PnlLimDetr"
        Me.PnlLimDetr.Size = New System.Drawing.Size(510, 146)
        Me.PnlLimDetr.TabIndex = 89
        Me.PnlLimDetr.Visible = False
        '
        'GrdUdetr
        '
        Me.GrdUdetr.AllowUserToAddRows = False
        Me.GrdUdetr.AllowUserToDeleteRows = False
        Me.GrdUdetr.BackgroundColor = System.Drawing.Color.LightGray
        Me.GrdUdetr.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdUdetr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.GrdUdetr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdUdetr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column24, Me.DataGridViewTextBoxColumn1})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdUdetr.DefaultCellStyle = DataGridViewCellStyle9
        Me.GrdUdetr.Location = New System.Drawing.Point(9, 34)
        Me.GrdUdetr.Name = "GrdUdetr"
        Me.GrdUdetr.ReadOnly = True
        Me.GrdUdetr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.GrdUdetr.Size = New System.Drawing.Size(477, 100)
        Me.GrdUdetr.TabIndex = 73
        '
        'Column24
        '
        Me.Column24.HeaderText = "Fino al 5 ottobre 2020"
        Me.Column24.Name = "Column24"
        Me.Column24.ReadOnly = True
        Me.Column24.Width = 150
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Dal 6 ottobre 2020"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(269, 26)
        Me.Label19.TabIndex = 74
        Me.Label19.Text = "Trasmittanze termiche limite per accedere alle detrazioni" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "secondo DM 26/01/2010 e " & _
    " DM 06/08/2020 - All. E"
        '
        'PnlLimNuovo
        '
        Me.PnlLimNuovo.Controls.Add(Me.grdUrif)
        Me.PnlLimNuovo.Controls.Add(Me.LblLeggeRif)
        Me.PnlLimNuovo.Location = New System.Drawing.Point(699, 72)
        Me.PnlLimNuovo.Name = "PnlLimNuovo"
        Me.PnlLimNuovo.Size = New System.Drawing.Size(502, 134)
        Me.PnlLimNuovo.TabIndex = 87
        Me.PnlLimNuovo.Visible = False
        '
        'grdUrif
        '
        Me.grdUrif.AllowUserToAddRows = False
        Me.grdUrif.AllowUserToDeleteRows = False
        Me.grdUrif.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdUrif.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdUrif.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdUrif.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUrif.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column9, Me.Column10})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdUrif.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdUrif.Location = New System.Drawing.Point(13, 26)
        Me.grdUrif.Name = "grdUrif"
        Me.grdUrif.ReadOnly = True
        Me.grdUrif.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdUrif.Size = New System.Drawing.Size(486, 100)
        Me.grdUrif.TabIndex = 30
        '
        'Column9
        '
        Me.Column9.HeaderText = "Dal 1°ottobre 2015 "
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 150
        '
        'Column10
        '
        Me.Column10.HeaderText = "Dal 1°gennaio 2019/2021"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 150
        '
        'LblLeggeRif
        '
        Me.LblLeggeRif.AutoSize = True
        Me.LblLeggeRif.Location = New System.Drawing.Point(10, 10)
        Me.LblLeggeRif.Name = "LblLeggeRif"
        Me.LblLeggeRif.Size = New System.Drawing.Size(285, 13)
        Me.LblLeggeRif.TabIndex = 29
        Me.LblLeggeRif.Text = "Trasmittanze termiche di riferimento secondo DM 26/06/15"
        '
        'PnlLimEsist
        '
        Me.PnlLimEsist.Controls.Add(Me.grdUlim)
        Me.PnlLimEsist.Controls.Add(Me.LblLeggeLim)
        Me.PnlLimEsist.Location = New System.Drawing.Point(699, 71)
        Me.PnlLimEsist.Name = "PnlLimEsist"
        Me.PnlLimEsist.Size = New System.Drawing.Size(514, 132)
        Me.PnlLimEsist.TabIndex = 88
        Me.PnlLimEsist.Visible = False
        '
        'grdUlim
        '
        Me.grdUlim.AllowUserToAddRows = False
        Me.grdUlim.AllowUserToDeleteRows = False
        Me.grdUlim.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdUlim.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdUlim.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdUlim.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUlim.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdUlim.DefaultCellStyle = DataGridViewCellStyle13
        Me.grdUlim.Location = New System.Drawing.Point(13, 27)
        Me.grdUlim.Name = "grdUlim"
        Me.grdUlim.ReadOnly = True
        Me.grdUlim.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.grdUlim.Size = New System.Drawing.Size(477, 97)
        Me.grdUlim.TabIndex = 58
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Dal 1°ottobre 2015 "
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Dal 1°gennaio 2019"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'LblLeggeLim
        '
        Me.LblLeggeLim.AutoSize = True
        Me.LblLeggeLim.Location = New System.Drawing.Point(10, 11)
        Me.LblLeggeLim.Name = "LblLeggeLim"
        Me.LblLeggeLim.Size = New System.Drawing.Size(338, 13)
        Me.LblLeggeLim.TabIndex = 59
        Me.LblLeggeLim.Text = "Trasmittanze termiche limite per edifici esistenti secondo DM 26/06/15"
        '
        'FrmClima
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 989)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpGG)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cboProv2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.grdIrr)
        Me.Controls.Add(Me.lblProv)
        Me.Controls.Add(Me.lblLongPr)
        Me.Controls.Add(Me.lblLongGr)
        Me.Controls.Add(Me.lblLatPr)
        Me.Controls.Add(Me.lblLatGr)
        Me.Controls.Add(Me.cboProv)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblTme)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblDrisc)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lblZona)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.grdCli)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblTmeR)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblIms)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblTprog)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblGG)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAlt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboComune)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.lblIrrOra)
        Me.Controls.Add(Me.PnlLimDetr)
        Me.Controls.Add(Me.PnlLimEsist)
        Me.Controls.Add(Me.PnlLimNuovo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmClima"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati climatici"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdCli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGG.ResumeLayout(False)
        Me.grpGG.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PnlLimDetr.ResumeLayout(False)
        Me.PnlLimDetr.PerformLayout()
        CType(Me.GrdUdetr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLimNuovo.ResumeLayout(False)
        Me.PnlLimNuovo.PerformLayout()
        CType(Me.grdUrif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlLimEsist.ResumeLayout(False)
        Me.PnlLimEsist.PerformLayout()
        CType(Me.grdUlim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboComune As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblGG As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTprog As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblIms As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblTmeR As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grdCli As System.Windows.Forms.DataGridView
    Friend WithEvents lblZona As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblDrisc As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblTme As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboProv As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblLatGr As System.Windows.Forms.Label
    Friend WithEvents lblLatPr As System.Windows.Forms.Label
    Friend WithEvents lblLongGr As System.Windows.Forms.Label
    Friend WithEvents lblLongPr As System.Windows.Forms.Label
    Friend WithEvents lblProv As System.Windows.Forms.Label
    Friend WithEvents grdIrr As System.Windows.Forms.DataGridView
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblIrrOra As System.Windows.Forms.Label
    Friend WithEvents cboProv2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents rbtNorma94 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNorma16 As System.Windows.Forms.RadioButton
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grpGG As System.Windows.Forms.GroupBox
    Friend WithEvents rbtGGdpr As System.Windows.Forms.RadioButton
    Friend WithEvents rbtGGnorma As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RbtTipoProg3 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtTipoProg2 As System.Windows.Forms.RadioButton
    Friend WithEvents RbtTipoProg1 As System.Windows.Forms.RadioButton
    Friend WithEvents PnlLimDetr As System.Windows.Forms.Panel
    Friend WithEvents GrdUdetr As System.Windows.Forms.DataGridView
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents PnlLimNuovo As System.Windows.Forms.Panel
    Friend WithEvents grdUrif As System.Windows.Forms.DataGridView
    Friend WithEvents LblLeggeRif As System.Windows.Forms.Label
    Friend WithEvents PnlLimEsist As System.Windows.Forms.Panel
    Friend WithEvents grdUlim As System.Windows.Forms.DataGridView
    Friend WithEvents LblLeggeLim As System.Windows.Forms.Label
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
