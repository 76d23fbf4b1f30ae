<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPress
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboMese = New System.Windows.Forms.ComboBox()
        Me.picGlaser = New System.Windows.Forms.PictureBox()
        Me.lblEsito = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdCond = New System.Windows.Forms.DataGridView()
        Me.Mesi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.picGlaser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Diagramma di Glaser del mese"
        '
        'cboMese
        '
        Me.cboMese.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMese.Location = New System.Drawing.Point(180, 9)
        Me.cboMese.Name = "cboMese"
        Me.cboMese.Size = New System.Drawing.Size(150, 21)
        Me.cboMese.TabIndex = 0
        '
        'picGlaser
        '
        Me.picGlaser.BackColor = System.Drawing.Color.White
        Me.picGlaser.Location = New System.Drawing.Point(12, 40)
        Me.picGlaser.Name = "picGlaser"
        Me.picGlaser.Size = New System.Drawing.Size(700, 320)
        Me.picGlaser.TabStop = False
        '
        'lblEsito
        '
        Me.lblEsito.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblEsito.Location = New System.Drawing.Point(12, 368)
        Me.lblEsito.Name = "lblEsito"
        Me.lblEsito.Size = New System.Drawing.Size(700, 20)
        Me.lblEsito.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 400)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "CONDENSA INTERSTIZIALE: FORMATA O EVAPORATA NEL MESE E ACCUMULATA [g/m²]"
        '
        'grdCond
        '
        Me.grdCond.AllowUserToAddRows = False
        Me.grdCond.AllowUserToDeleteRows = False
        Me.grdCond.AllowUserToResizeColumns = False
        Me.grdCond.AllowUserToResizeRows = False
        Me.grdCond.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdCond.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdCond.ColumnHeadersHeight = 44
        Me.grdCond.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdCond.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mesi})
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdCond.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdCond.Location = New System.Drawing.Point(12, 418)
        Me.grdCond.Name = "grdCond"
        Me.grdCond.ReadOnly = True
        Me.grdCond.RowHeadersWidth = 100
        Me.grdCond.Size = New System.Drawing.Size(943, 340)
        Me.grdCond.TabIndex = 1
        '
        'Mesi
        '
        Me.Mesi.Name = "Mesi"
        Me.Mesi.Visible = False
        '
        'FrmPress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(967, 770)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboMese)
        Me.Controls.Add(Me.picGlaser)
        Me.Controls.Add(Me.lblEsito)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grdCond)
        Me.Name = "FrmPress"
        Me.Text = "Condensa interstiziale"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.picGlaser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboMese As System.Windows.Forms.ComboBox
    Friend WithEvents picGlaser As System.Windows.Forms.PictureBox
    Friend WithEvents lblEsito As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdCond As System.Windows.Forms.DataGridView
    Friend WithEvents Mesi As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
