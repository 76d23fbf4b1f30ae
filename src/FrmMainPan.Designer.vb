<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMainPan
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
    'Non modificarla nel servizio di assistenza.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati climatici esterni")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati climatici interni")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Elenco strutture")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Relazione progetto")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dati del progetto", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMainPan))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.mnuProg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemNuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemApri = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemSalva = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuItemSalvaNome = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuItemSalvaArch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaDaDatabaseEsterniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaPercorsoDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchivioMaterialiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuidaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideoTutorialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlSx = New System.Windows.Forms.Panel()
        Me.lblAvanzamento = New System.Windows.Forms.Label()
        Me.prbCalc = New System.Windows.Forms.ProgressBar()
        Me.trvProg = New System.Windows.Forms.TreeView()
        Me.imlTree = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip.SuspendLayout()
        Me.pnlSx.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.BackColor = System.Drawing.Color.White
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuProg, Me.StrumentiToolStripMenuItem, Me.HelpMenu})
        Me.MenuStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1280, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'mnuProg
        '
        Me.mnuProg.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuItemNuovo, Me.mnuItemApri, Me.mnuItemSalva, Me.mnuItemSalvaNome, Me.ToolStripMenuItem2, Me.mnuItemSalvaArch, Me.ToolStripMenuItem1, Me.EsciToolStripMenuItem})
        Me.mnuProg.Name = "mnuProg"
        Me.mnuProg.Size = New System.Drawing.Size(65, 20)
        Me.mnuProg.Text = "Progetto"
        '
        'mnuItemNuovo
        '
        Me.mnuItemNuovo.Name = "mnuItemNuovo"
        Me.mnuItemNuovo.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemNuovo.Text = "Nuovo"
        '
        'mnuItemApri
        '
        Me.mnuItemApri.Name = "mnuItemApri"
        Me.mnuItemApri.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemApri.Text = "Apri"
        '
        'mnuItemSalva
        '
        Me.mnuItemSalva.Enabled = False
        Me.mnuItemSalva.Name = "mnuItemSalva"
        Me.mnuItemSalva.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalva.Text = "Salva"
        '
        'mnuItemSalvaNome
        '
        Me.mnuItemSalvaNome.Enabled = False
        Me.mnuItemSalvaNome.Name = "mnuItemSalvaNome"
        Me.mnuItemSalvaNome.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalvaNome.Text = "Salva con nome"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(246, 6)
        '
        'mnuItemSalvaArch
        '
        Me.mnuItemSalvaArch.Enabled = False
        Me.mnuItemSalvaArch.Name = "mnuItemSalvaArch"
        Me.mnuItemSalvaArch.Size = New System.Drawing.Size(249, 22)
        Me.mnuItemSalvaArch.Text = "Salva tutti gli elementi in archivio"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(246, 6)
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'StrumentiToolStripMenuItem
        '
        Me.StrumentiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportaDaDatabaseEsterniToolStripMenuItem, Me.ImpostaPercorsoDatabaseToolStripMenuItem, Me.ArchivioMaterialiToolStripMenuItem})
        Me.StrumentiToolStripMenuItem.Name = "StrumentiToolStripMenuItem"
        Me.StrumentiToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.StrumentiToolStripMenuItem.Text = "Archivio"
        '
        'ImportaDaDatabaseEsterniToolStripMenuItem
        '
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Name = "ImportaDaDatabaseEsterniToolStripMenuItem"
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Text = "Importa da database esterni"
        Me.ImportaDaDatabaseEsterniToolStripMenuItem.Visible = False
        '
        'ImpostaPercorsoDatabaseToolStripMenuItem
        '
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Name = "ImpostaPercorsoDatabaseToolStripMenuItem"
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Text = "Modifica percorso archivio"
        Me.ImpostaPercorsoDatabaseToolStripMenuItem.Visible = False
        '
        'ArchivioMaterialiToolStripMenuItem
        '
        Me.ArchivioMaterialiToolStripMenuItem.Name = "ArchivioMaterialiToolStripMenuItem"
        Me.ArchivioMaterialiToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.ArchivioMaterialiToolStripMenuItem.Text = "Archivio materiali"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GuidaMenuItem, Me.VideoTutorialToolStripMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(65, 20)
        Me.HelpMenu.Text = "Manuale"
        '
        'GuidaMenuItem
        '
        Me.GuidaMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.GuidaMenuItem.Name = "GuidaMenuItem"
        Me.GuidaMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.GuidaMenuItem.Text = "Manuale del software"
        '
        'VideoTutorialToolStripMenuItem
        '
        Me.VideoTutorialToolStripMenuItem.Name = "VideoTutorialToolStripMenuItem"
        Me.VideoTutorialToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.VideoTutorialToolStripMenuItem.Text = "Video tutorial"
        Me.VideoTutorialToolStripMenuItem.Visible = False
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AboutMenuItem.Text = "Informazioni su..."
        Me.AboutMenuItem.Visible = False
        '
        'pnlSx
        '
        Me.pnlSx.BackColor = System.Drawing.Color.White
        Me.pnlSx.Controls.Add(Me.lblAvanzamento)
        Me.pnlSx.Controls.Add(Me.prbCalc)
        Me.pnlSx.Controls.Add(Me.trvProg)
        Me.pnlSx.Controls.Add(Me.PictureBox3)
        Me.pnlSx.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSx.Location = New System.Drawing.Point(0, 24)
        Me.pnlSx.Name = "pnlSx"
        Me.pnlSx.Size = New System.Drawing.Size(224, 722)
        Me.pnlSx.TabIndex = 31
        '
        'lblAvanzamento
        '
        Me.lblAvanzamento.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAvanzamento.AutoSize = True
        Me.lblAvanzamento.Location = New System.Drawing.Point(9, 611)
        Me.lblAvanzamento.Name = "lblAvanzamento"
        Me.lblAvanzamento.Size = New System.Drawing.Size(0, 13)
        Me.lblAvanzamento.TabIndex = 34
        Me.lblAvanzamento.Visible = False
        '
        'prbCalc
        '
        Me.prbCalc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbCalc.Location = New System.Drawing.Point(12, 629)
        Me.prbCalc.Name = "prbCalc"
        Me.prbCalc.Size = New System.Drawing.Size(200, 23)
        Me.prbCalc.TabIndex = 33
        Me.prbCalc.Visible = False
        '
        'trvProg
        '
        Me.trvProg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.trvProg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.trvProg.HideSelection = False
        Me.trvProg.ImageIndex = 0
        Me.trvProg.ImageList = Me.imlTree
        Me.trvProg.Location = New System.Drawing.Point(11, 7)
        Me.trvProg.Name = "trvProg"
        TreeNode1.Name = "ndClimaEst"
        TreeNode1.Tag = "0"
        TreeNode1.Text = "Dati climatici esterni"
        TreeNode2.Name = "ndClimaInt"
        TreeNode2.Tag = "0"
        TreeNode2.Text = "Dati climatici interni"
        TreeNode3.Name = "ndPareti"
        TreeNode3.Tag = "0"
        TreeNode3.Text = "Elenco strutture"
        TreeNode4.Name = "ndRel"
        TreeNode4.Tag = "0"
        TreeNode4.Text = "Relazione progetto"
        TreeNode5.Name = "ndProg"
        TreeNode5.Tag = "0"
        TreeNode5.Text = "Dati del progetto"
        Me.trvProg.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5})
        Me.trvProg.SelectedImageIndex = 1
        Me.trvProg.Size = New System.Drawing.Size(202, 646)
        Me.trvProg.TabIndex = 31
        '
        'imlTree
        '
        Me.imlTree.ImageStream = CType(resources.GetObject("imlTree.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTree.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTree.Images.SetKeyName(0, "biancoGrigio.png")
        Me.imlTree.Images.SetKeyName(1, "verde.png")
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Image = My.Resources.Resources.logoRelURSA
        Me.PictureBox3.Location = New System.Drawing.Point(48, 653)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(128, 70)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 25
        Me.PictureBox3.TabStop = False
        '
        'FrmMainPan
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1280, 746)
        Me.Controls.Add(Me.pnlSx)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "FrmMainPan"
        Me.Text = "PRIDAVEX 4.2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.pnlSx.ResumeLayout(False)
        Me.pnlSx.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuidaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents pnlSx As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportaDaDatabaseEsterniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaPercorsoDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trvProg As System.Windows.Forms.TreeView
    Friend WithEvents mnuProg As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemNuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemApri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemSalva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuItemSalvaNome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblAvanzamento As System.Windows.Forms.Label
    Friend WithEvents prbCalc As System.Windows.Forms.ProgressBar
    Friend WithEvents ArchivioMaterialiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents mnuItemSalvaArch As ToolStripMenuItem
    Friend WithEvents imlTree As ImageList
    Friend WithEvents VideoTutorialToolStripMenuItem As ToolStripMenuItem
End Class
