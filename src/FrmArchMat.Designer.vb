<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmArchMat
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblCat = New System.Windows.Forms.Label()
        Me.cboCat = New System.Windows.Forms.ComboBox()
        Me.grdMat = New System.Windows.Forms.DataGridView()
        Me.colDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSpess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRho = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLambda = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colC = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSpess = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRho = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtLambda = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMu = New System.Windows.Forms.TextBox()
        Me.btnInfo = New System.Windows.Forms.Button()
        Me.btnNuovo = New System.Windows.Forms.Button()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnElimina = New System.Windows.Forms.Button()
        Me.btnEsci = New System.Windows.Forms.Button()
        CType(Me.grdMat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCat
        '
        Me.lblCat.AutoSize = True
        Me.lblCat.Location = New System.Drawing.Point(12, 12)
        Me.lblCat.Name = "lblCat"
        Me.lblCat.Text = "Categoria"
        '
        'cboCat
        '
        Me.cboCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCat.Items.AddRange(New Object() {"CLS - Calcestruzzi", "GOM - Gomme", "IMP - Impermeabilizzanti", "INT - Intonaci", "ISO - Isolanti", "LEG - Legni", "MET - Metalli", "MUR - Laterizi", "PAV - Pavimentazioni", "PLA - Plastiche", "ROC - Rocce", "SIG - Sigillanti", "SOL - Solai", "VAR - Materiali vari"})
        Me.cboCat.Location = New System.Drawing.Point(12, 30)
        Me.cboCat.Name = "cboCat"
        Me.cboCat.Size = New System.Drawing.Size(250, 21)
        Me.cboCat.TabIndex = 0
        '
        'grdMat
        '
        Me.grdMat.AllowUserToAddRows = False
        Me.grdMat.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMat.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMat.ColumnHeadersHeight = 36
        Me.grdMat.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescr, Me.colSpess, Me.colRho, Me.colLambda, Me.colC, Me.colMu})
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdMat.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdMat.Location = New System.Drawing.Point(12, 62)
        Me.grdMat.MultiSelect = False
        Me.grdMat.Name = "grdMat"
        Me.grdMat.ReadOnly = True
        Me.grdMat.RowHeadersWidth = 50
        Me.grdMat.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMat.Size = New System.Drawing.Size(774, 260)
        Me.grdMat.TabIndex = 1
        '
        'colDescr
        '
        Me.colDescr.HeaderText = "Descrizione"
        Me.colDescr.Name = "colDescr"
        Me.colDescr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDescr.Width = 250
        '
        'colSpess
        '
        Me.colSpess.HeaderText = "Spessore [m]"
        Me.colSpess.Name = "colSpess"
        Me.colSpess.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSpess.Width = 80
        '
        'colRho
        '
        Me.colRho.HeaderText = "Densità [kg/m³]"
        Me.colRho.Name = "colRho"
        Me.colRho.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colRho.Width = 90
        '
        'colLambda
        '
        Me.colLambda.HeaderText = "Conduttività [W/mK]"
        Me.colLambda.Name = "colLambda"
        Me.colLambda.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLambda.Width = 90
        '
        'colC
        '
        Me.colC.HeaderText = "Calore specifico [J/kgK]"
        Me.colC.Name = "colC"
        Me.colC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colC.Width = 90
        '
        'colMu
        '
        Me.colMu.HeaderText = "Fattore resistenza vapore"
        Me.colMu.Name = "colMu"
        Me.colMu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMu.Width = 90
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 334)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Descrizione"
        '
        'txtDescr
        '
        Me.txtDescr.Location = New System.Drawing.Point(12, 352)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.Size = New System.Drawing.Size(250, 20)
        Me.txtDescr.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(272, 334)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Spessore [m]"
        '
        'txtSpess
        '
        Me.txtSpess.Location = New System.Drawing.Point(272, 352)
        Me.txtSpess.Name = "txtSpess"
        Me.txtSpess.Size = New System.Drawing.Size(90, 20)
        Me.txtSpess.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(372, 334)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Densità [kg/m³]"
        '
        'txtRho
        '
        Me.txtRho.Location = New System.Drawing.Point(372, 352)
        Me.txtRho.Name = "txtRho"
        Me.txtRho.Size = New System.Drawing.Size(90, 20)
        Me.txtRho.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(472, 334)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Conduttività [W/mK]"
        '
        'txtLambda
        '
        Me.txtLambda.Location = New System.Drawing.Point(472, 352)
        Me.txtLambda.Name = "txtLambda"
        Me.txtLambda.Size = New System.Drawing.Size(90, 20)
        Me.txtLambda.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(596, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Calore sp. [J/kgK]"
        '
        'txtC
        '
        Me.txtC.Location = New System.Drawing.Point(596, 352)
        Me.txtC.Name = "txtC"
        Me.txtC.Size = New System.Drawing.Size(90, 20)
        Me.txtC.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(696, 334)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Fattore μ"
        '
        'txtMu
        '
        Me.txtMu.Location = New System.Drawing.Point(696, 352)
        Me.txtMu.Name = "txtMu"
        Me.txtMu.Size = New System.Drawing.Size(90, 20)
        Me.txtMu.TabIndex = 7
        '
        'btnInfo
        '
        Me.btnInfo.Location = New System.Drawing.Point(564, 350)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(24, 24)
        Me.btnInfo.TabIndex = 8
        Me.btnInfo.Text = "?"
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(12, 390)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(80, 26)
        Me.btnNuovo.TabIndex = 9
        Me.btnNuovo.Text = "Nuovo"
        '
        'btnSalva
        '
        Me.btnSalva.Location = New System.Drawing.Point(98, 390)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(80, 26)
        Me.btnSalva.TabIndex = 10
        Me.btnSalva.Text = "Salva"
        '
        'btnElimina
        '
        Me.btnElimina.Location = New System.Drawing.Point(184, 390)
        Me.btnElimina.Name = "btnElimina"
        Me.btnElimina.Size = New System.Drawing.Size(80, 26)
        Me.btnElimina.TabIndex = 11
        Me.btnElimina.Text = "Elimina"
        '
        'btnEsci
        '
        Me.btnEsci.Location = New System.Drawing.Point(706, 390)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(80, 26)
        Me.btnEsci.TabIndex = 12
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'FrmArchMat
        '
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(798, 428)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblCat, Me.cboCat, Me.grdMat, Me.Label1, Me.txtDescr, Me.Label2, Me.txtSpess, Me.Label3, Me.txtRho, Me.Label4, Me.txtLambda, Me.Label5, Me.txtC, Me.Label6, Me.txtMu, Me.btnInfo, Me.btnNuovo, Me.btnSalva, Me.btnElimina, Me.btnEsci})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmArchMat"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Archivio materiali"
        CType(Me.grdMat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCat As System.Windows.Forms.Label
    Friend WithEvents cboCat As System.Windows.Forms.ComboBox
    Friend WithEvents grdMat As System.Windows.Forms.DataGridView
    Friend WithEvents colDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpess As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRho As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLambda As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colC As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSpess As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRho As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLambda As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtC As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMu As System.Windows.Forms.TextBox
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents btnNuovo As System.Windows.Forms.Button
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Friend WithEvents btnElimina As System.Windows.Forms.Button
    Friend WithEvents btnEsci As System.Windows.Forms.Button
End Class
