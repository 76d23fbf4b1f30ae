<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFattTemp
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
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.grdMesi = New System.Windows.Forms.DataGridView()
        Me.clnTe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnURe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnTi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnURi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnTsup100 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnFatt100 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnTsup80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnFatt80 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdVerif = New System.Windows.Forms.DataGridView()
        Me.clnCond = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clnMuffa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblVerifica = New System.Windows.Forms.Label()
        CType(Me.grdMesi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVerif, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(12, 12)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(80, 16)
        Me.lblDescr.TabIndex = 0
        '
        'DataGridViewCellStyle1 (intestazioni) e DataGridViewCellStyle2 (celle), comuni alle due griglie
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
        '
        'grdMesi
        '
        Me.grdMesi.AllowUserToAddRows = False
        Me.grdMesi.AllowUserToDeleteRows = False
        Me.grdMesi.AllowUserToResizeRows = False
        Me.grdMesi.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdMesi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdMesi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMesi.ColumnHeadersHeight = 58
        Me.grdMesi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdMesi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clnTe, Me.clnURe, Me.clnTi, Me.clnURi, Me.clnTsup100, Me.clnFatt100, Me.clnTsup80, Me.clnFatt80})
        Me.grdMesi.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdMesi.Location = New System.Drawing.Point(12, 40)
        Me.grdMesi.Name = "grdMesi"
        Me.grdMesi.ReadOnly = True
        Me.grdMesi.RowHeadersWidth = 100
        Me.grdMesi.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdMesi.Size = New System.Drawing.Size(647, 340)
        Me.grdMesi.TabIndex = 1
        '
        'clnTe
        '
        Me.clnTe.HeaderText = "Temp. esterna [°C]"
        Me.clnTe.Name = "clnTe"
        Me.clnTe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTe.Width = 68
        '
        'clnURe
        '
        Me.clnURe.HeaderText = "Umidità rel. esterna [%]"
        Me.clnURe.Name = "clnURe"
        Me.clnURe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnURe.Width = 68
        '
        'clnTi
        '
        Me.clnTi.HeaderText = "Temp. interna [°C]"
        Me.clnTi.Name = "clnTi"
        Me.clnTi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTi.Width = 68
        '
        'clnURi
        '
        Me.clnURi.HeaderText = "Umidità rel. interna [%]"
        Me.clnURi.Name = "clnURi"
        Me.clnURi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnURi.Width = 68
        '
        'clnTsup100
        '
        Me.clnTsup100.HeaderText = "Temp. sup. minima condensa [°C]"
        Me.clnTsup100.Name = "clnTsup100"
        Me.clnTsup100.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTsup100.Width = 68
        '
        'clnFatt100
        '
        Me.clnFatt100.HeaderText = "Fattore di temp. condensa"
        Me.clnFatt100.Name = "clnFatt100"
        Me.clnFatt100.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnFatt100.Width = 68
        '
        'clnTsup80
        '
        Me.clnTsup80.HeaderText = "Temp. sup. minima muffa [°C]"
        Me.clnTsup80.Name = "clnTsup80"
        Me.clnTsup80.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnTsup80.Width = 68
        '
        'clnFatt80
        '
        Me.clnFatt80.HeaderText = "Fattore di temp. muffa"
        Me.clnFatt80.Name = "clnFatt80"
        Me.clnFatt80.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnFatt80.Width = 68
        '
        'grdVerif
        '
        Me.grdVerif.AllowUserToAddRows = False
        Me.grdVerif.AllowUserToDeleteRows = False
        Me.grdVerif.AllowUserToResizeRows = False
        Me.grdVerif.BackgroundColor = System.Drawing.Color.LightGray
        Me.grdVerif.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdVerif.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdVerif.ColumnHeadersHeight = 40
        Me.grdVerif.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVerif.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clnCond, Me.clnMuffa})
        Me.grdVerif.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdVerif.Location = New System.Drawing.Point(12, 395)
        Me.grdVerif.Name = "grdVerif"
        Me.grdVerif.ReadOnly = True
        Me.grdVerif.RowHeadersWidth = 280
        Me.grdVerif.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVerif.Size = New System.Drawing.Size(542, 155)
        Me.grdVerif.TabIndex = 2
        '
        'clnCond
        '
        Me.clnCond.HeaderText = "Condensa superficiale"
        Me.clnCond.Name = "clnCond"
        Me.clnCond.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnCond.Width = 130
        '
        'clnMuffa
        '
        Me.clnMuffa.HeaderText = "Rischio formazione muffe"
        Me.clnMuffa.Name = "clnMuffa"
        Me.clnMuffa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clnMuffa.Width = 130
        '
        'lblVerifica
        '
        Me.lblVerifica.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerifica.ForeColor = System.Drawing.Color.White
        Me.lblVerifica.Location = New System.Drawing.Point(292, 560)
        Me.lblVerifica.Name = "lblVerifica"
        Me.lblVerifica.Size = New System.Drawing.Size(262, 30)
        Me.lblVerifica.TabIndex = 3
        Me.lblVerifica.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmFattTemp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1080, 620)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.grdMesi)
        Me.Controls.Add(Me.grdVerif)
        Me.Controls.Add(Me.lblVerifica)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "FrmFattTemp"
        Me.Text = "Rischio muffa e condensa superficiale"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdMesi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVerif, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents grdMesi As System.Windows.Forms.DataGridView
    Friend WithEvents clnTe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnURe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnTi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnURi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnTsup100 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnFatt100 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnTsup80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnFatt80 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grdVerif As System.Windows.Forms.DataGridView
    Friend WithEvents clnCond As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clnMuffa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblVerifica As System.Windows.Forms.Label
End Class
