''' <summary>
''' The main window mirrors the global project `prog` in a tree and opens the form that matches the
''' selected node. Each wall in `prog.pareti` gets a node under "ndPareti" whose Tag is its 1-based
''' position, and its result sub-nodes carry that same Tag. TrvProg_AfterSelect first disposes every
''' other open form through PulisciForm, then passes the Tag on as IDpar. The new, open and save
''' commands work through modIO and the shared file name `sFile`, and CaricaProg then rebuilds the
''' tree from `prog`. Closing the window offers to save when walls exist, and then closes both
''' connections.
''' </summary>
Public Class FrmMainPan

    Public Sub AggiornaNodo(ByRef par As ClsParetePan, Index As Integer)

        Dim tmpNode As TreeNode

        ' Index is 1-based: with 2 wall nodes, Index 3 appends a new node and Index 2 reuses and
        ' renames the node at position 1; an appended node sits at position Count, so its Tag
        ' matches its position only when Index is Count + 1.
        If trvProg.Nodes(0).Nodes("ndPareti").Nodes.Count < Index Then
            tmpNode = New TreeNode(par.descr)
            trvProg.Nodes(0).Nodes("ndPareti").Nodes.Add(tmpNode)
        Else
            tmpNode = trvProg.Nodes(0).Nodes("ndPareti").Nodes(Index - 1)
            tmpNode.Text = par.descr
        End If

        ' Tag 0 marks the fixed nodes in TrvProg_AfterSelect, which is why wall numbering starts
        ' at 1.
        tmpNode.Tag = Index
        'Aggiungo i nodi dei risultati?
        If tmpNode.Nodes.Count > 0 Then
            'Elimino tutti i nodi figli e li
            'riaggiungo tutti alla fine
            For k = tmpNode.Nodes.Count To 1 Step -1
                ' Removing from the last child down keeps the remaining indexes valid while the
                ' collection shrinks.
                tmpNode.Nodes.RemoveAt(k - 1)
            Next
        End If

        ' The loop above leaves no children, so only `par.materiali.Any` decides here, and a wall
        ' without materials gets no result nodes at all.
        If (par.materiali.Any) And (tmpNode.Nodes.Count = 0) Then
            ' Aggiungiamo le categorie dei risultati
            Dim NodoTrasm As New TreeNode("Trasmittanze")
            ' Every result node carries the wall's Index, so AfterSelect takes its non-zero branch
            ' and dispatches on the node text, which must match its Case labels exactly.
            NodoTrasm.Tag = Index

            Dim NodoRischioMuf As New TreeNode("Rischio muffa")
            NodoRischioMuf.Tag = Index

            Dim NodoPressVap As New TreeNode("Condensa interstiziale")
            NodoPressVap.Tag = Index

            Dim NodoTempoAsc As New TreeNode("Tempo di asciugatura")
            NodoTempoAsc.Tag = Index

            Dim NodoVerifEstive As New TreeNode("Verifiche estive")
            NodoVerifEstive.Tag = Index

            Dim NodoRel As New TreeNode("Relazione")
            NodoRel.Tag = Index

            tmpNode.Nodes.Add(NodoTrasm)
            tmpNode.Nodes.Add(NodoRischioMuf)

            'Se l'elemento calcolato é una soffitta, non vengono
            'fatte verifiche di condensa interstiziale
            If Not ((par.BsupE = 1) And (par.BsupI = 0)) Then
                tmpNode.Nodes.Add(NodoPressVap)
            End If
            tmpNode.Nodes.Add(NodoTempoAsc)

            ' The summer checks node is added only when BsupE equals 4.
            If (par.BsupE = 4) Then
                tmpNode.Nodes.Add(NodoVerifEstive)
            End If

            tmpNode.Nodes.Add(NodoRel)
        End If

    End Sub

    ''' <summary>
    ''' The size comes from the outer form size minus the side panel width and the menu height: a
    ''' 1200x800 form with a 250-wide panel and a 24-high menu gives 950x776, title bar and borders
    ''' included.
    ''' </summary>
    Function MisuraInt() As Size

        Dim dimensioni As Size

        dimensioni.Width = Me.Width - pnlSx.Width
        dimensioni.Height = Me.Height - MenuStrip.Height

        Return dimensioni

    End Function

    Private Sub FrmMainPan_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Checking State first means only a connection that was left open gets closed.
        If conn.State = ConnectionState.Open Then
            conn.Close()
        End If
        If connUte.State = ConnectionState.Open Then
            connUte.Close()
        End If
    End Sub

    Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ' Istanziamento del programma
        prog = New ClsProgPan
        ' The root node starts expanded so its fixed children are visible right away.
        trvProg.Nodes(0).Expand()

    End Sub

    Private Sub PulisciForm()

        ' The loop runs backwards because a disposed form leaves OpenForms and shifts the later
        ' indexes; On Error Resume Next keeps the loop going if a Dispose raises.
        On Error Resume Next
        For I = My.Application.OpenForms.Count - 1 To 0 Step -1
            If My.Application.OpenForms.Item(I) IsNot Me Then
                My.Application.OpenForms.Item(I).Dispose()
            End If
        Next I

    End Sub

    Private Sub GuidaMenuItem_Click(sender As Object, e As EventArgs) Handles GuidaMenuItem.Click
        ApriDocumento(percorsoAppl & "\MANUALE\PRIDAVEX4.2-Manuale.pdf")

    End Sub

    Private Sub MnuItemNuovo_Click(sender As Object, e As EventArgs) Handles mnuItemNuovo.Click

        ' The prompt appears only when the project has walls: Cancel aborts, Yes saves under the
        ' current `sFile`, and No discards the changes.
        If prog.pareti.Any = True Then
            Dim Q = MessageBox.Show("Salvare il progetto corrente?", "Salva", MessageBoxButtons.YesNoCancel)

            If Q = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            If Q = Windows.Forms.DialogResult.Yes Then
                modIO.Salva()
            End If

        End If

        ' Resetting `sFile` leaves the window title without a file name once CaricaProg sets it.
        prog = New ClsProgPan
        sFile = ""
        PulisciForm()
        CaricaProg()

    End Sub

    Private Sub MnuItemSalva_Click(sender As Object, e As EventArgs) Handles mnuItemSalva.Click

        modIO.Salva()

    End Sub

    Private Sub MnuItemApri_Click(sender As Object, e As EventArgs) Handles mnuItemApri.Click

        Dim q As DialogResult

        If prog.pareti.Any() Then
            q = MessageBox.Show("Salvare il progetto corrente?", "Salva", MessageBoxButtons.YesNoCancel)

            If q = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If

            If q = Windows.Forms.DialogResult.Yes Then
                modIO.Salva()
            End If
        End If

        Dim OpenPridaVex As New OpenFileDialog With {
            .Filter = "File PRIDAVEX (*.ursa)|*.ursa"}

        ' `modIO.Apri` loads from `sFile`, so the chosen name has to be stored before it is
        ' called.
        q = OpenPridaVex.ShowDialog(Me)

        If q <> Windows.Forms.DialogResult.Cancel Then
            sFile = OpenPridaVex.FileName
            modIO.Apri()

            ' Forms that still show the previous project are disposed before the tree is rebuilt.
            PulisciForm()

            CaricaProg()

        End If

    End Sub

    Private Sub CaricaProg()

        'Rimozione dei nodi pareti precedenti
        Dim index As Integer

        ' Removing the selected node would select another one and open its form (the report
        ' dialog, say), so the project node, which CaricaProg shows anyway, is selected first.
        trvProg.SelectedNode = trvProg.Nodes(0)
        For k = trvProg.Nodes(0).Nodes("ndPareti").Nodes.Count - 1 To 0 Step -1
            trvProg.Nodes(0).Nodes("ndPareti").Nodes.RemoveAt(k)
        Next k

        ' The counter follows list order, so each wall node's Tag equals that wall's 1-based
        ' position in `prog.pareti`.
        For Each par As ClsParetePan In prog.pareti
            index += 1
            AggiornaNodo(par, index)
        Next

        ' The three save commands are enabled only while the project holds at least one wall.
        If prog.pareti.Any() = True Then
            mnuItemSalva.Enabled = True
            mnuItemSalvaNome.Enabled = True
            mnuItemSalvaArch.Enabled = True
        Else
            mnuItemSalva.Enabled = False
            mnuItemSalvaNome.Enabled = False
            mnuItemSalvaArch.Enabled = False
        End If

        'Caricamento form Lista pareti
        trvProg.CollapseAll()
        trvProg.Nodes(0).Expand()
        trvProg.Nodes(0).Nodes("ndPareti").Expand()

        Me.Text = "PRIDAVEX 4.2 - " & sFile
        ' The project form is opened directly, since selecting the root earlier raised no new
        ' selection event.
        frmProg.Show()

    End Sub

    Private Sub MnuProg_DoubleClick(sender As Object, e As EventArgs) Handles mnuProg.DoubleClick

        ' Other forms are disposed first so that only the wall form stays open next to this
        ' window.
        PulisciForm()
        pnlSx.Visible = False
        FrmParete.Show()

    End Sub

    Private Sub FrmMainPan_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        If prog.pareti.Any Then

            Dim q As MsgBoxResult = MsgBox("Salvare il progetto corrente?", vbYesNoCancel, "Chiusura in corso")

            If q = MsgBoxResult.Cancel Then
                ' Setting Cancel keeps the window open, and FormClosed, which closes the
                ' connections, does not run.
                e.Cancel = True
                Exit Sub
            End If

            If q = MsgBoxResult.Yes Then
                modIO.Salva()
            End If

        End If

    End Sub


    Private Sub ImportaDaDatabaseEsterniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaDaDatabaseEsterniToolStripMenuItem.Click
        If config = 1 Then
            MessageBox.Show("Funzione disponibile nella versione completa", "Versione EDU")
            Exit Sub
        End If
    End Sub

    Private Sub EsciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub MnuItemSalvaNome_Click(sender As Object, e As EventArgs) Handles mnuItemSalvaNome.Click

        Dim Salva As SaveFileDialog = New SaveFileDialog With {
            .Filter = "File PRIDAVEX (*.ursa)|*.ursa"}
        Salva.ShowDialog(Me)

        ' A cancelled dialog leaves FileName empty, which stops the save here and keeps the
        ' current file name.
        If Salva.FileName = "" Then
            Exit Sub
        End If
        sFile = Salva.FileName

        modIO.Salva()

    End Sub

    Private Sub FrmMainPan_Load(sender As Object, e As EventArgs) Handles Me.Load
        If FrmSplash IsNot Nothing Then
            FrmSplash.Hide()
        End If
        If frmPW IsNot Nothing Then
            frmPW.Hide()
        End If


        ' A file passed on the command line is often quoted, for example "a b.ursa"; stripping the
        ' quotes turns it into a path that `modIO.Apri` can read, and the tree is rebuilt right
        ' away.
        If Command() <> "" Then
            sFile = Command.Replace("""", "")
            modIO.Apri()
            CaricaProg()
        End If

    End Sub

    Private Sub ArchivioMaterialiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivioMaterialiToolStripMenuItem.Click
        FrmArchMat.ShowDialog()
    End Sub

    Private Sub MnuItemSalvaArch_Click(sender As Object, e As EventArgs) Handles mnuItemSalvaArch.Click
        ' With no walls there is nothing to archive, so no message is shown.
        If prog.pareti.Count = 0 Then
            Exit Sub
        End If

        ' Any result from SalvaArch other than -2 counts as a save and is confirmed.
        If SalvaArch() <> -2 Then
            MessageBox.Show("Salvataggio effettuato")
        End If
    End Sub

    Private Sub TrvProg_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvProg.AfterSelect

        PulisciForm()

        ' The Tag is converted implicitly, and a Tag of Nothing becomes 0, which sends such nodes
        ' to the fixed-node branch.
        Dim index As Integer = e.Node.Tag

        If index = 0 Then 'Nodi foglia collegati ad una sottomaschera
            ' Fixed nodes are matched by Name; "ndProg" exits early because its form needs none of
            ' the checks below.
            Select Case e.Node.Name
                Case "ndProg"
                    frmProg.Show()
                    Exit Sub
                Case "ndClimaEst"
                    FrmClima.Show()
                Case "ndClimaInt"
                    ' An empty Sigla means no external climate has been chosen; selecting the
                    ' root's first child raises AfterSelect again, which opens that node's form.
                    If prog.clima.Sigla = "" Then
                        MessageBox.Show("Selezionare i dati climatici esterni")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(0)
                    Else
                        FrmClimaInt.Show()
                    End If
                Case "ndPareti"
                    If prog.clima.Sigla = "" Then
                        MessageBox.Show("Selezionare i dati climatici")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(0)
                    ElseIf prog.condInt.IndMese100 + prog.condInt.IndMese80 = 0 And prog.condInt.FattTemp100(1) + prog.condInt.FattTemp80(1) = 0 Then
                        MessageBox.Show("Selezionare i dati climatici interni")
                        trvProg.SelectedNode = trvProg.Nodes(0).Nodes(1)
                    Else
                        FrmPareti.Show()
                    End If
                Case "ndSalva"
                    ' Walls are archived by their 1-based position, using mode 1 for each one.
                    For k = 1 To prog.pareti.Count
                        SalvaParArch(k, 1)
                    Next
                    MessageBox.Show("Salvataggio effettuato")
                    FrmPareti.Show()
                Case "ndRel"
                    If config = 1 Then
                        MessageBox.Show("Funzione disponibile nella versione completa", "Versione EDU")
                        Exit Sub
                    End If
                    FrmSelRel.IDpar = 0
                    FrmSelRel.ShowDialog()
            End Select
        Else
            ' Result nodes are matched by their text, so these labels must stay identical to the
            ' ones AggiornaNodo creates.
            Select Case e.Node.Text
                Case "Trasmittanze"
                    FrmUlim.IDpar = index
                    FrmUlim.Show()
                Case "Rischio muffa"
                    FrmFattTemp.IDpar = index
                    FrmFattTemp.Show()
                Case "Condensa interstiziale"
                    FrmPress.IDpar = index
                    FrmPress.Show()
                ' Selecting this label closes the other forms and opens nothing.
                Case "Condensa oraria"
                Case "Tempo di asciugatura"
                    FrmAsciug.IDpar = index
                    FrmAsciug.Show()
                Case "Verifiche estive"
                    FrmTempest.IDpar = index
                    FrmTempest.Show()
                Case "Salva in archivio"
                    ' A positive result from SalvaParArch is taken as success and confirmed.
                    If SalvaParArch(index, 0) > 0 Then
                        MessageBox.Show("Salvataggio effettuato")
                    End If
                    FrmParete.Show()
                Case "Relazione"
                    If config = 1 Then
                        MessageBox.Show("Funzione disponibile nella versione completa", "Versione EDU")
                        Exit Sub
                    End If

                    FrmSelRel.IDpar = index
                    FrmSelRel.ShowDialog()

                ' A wall node itself, whose text is the wall description, falls through to here
                ' and opens its wall form.
                Case Else
                    FrmParete.IDpar = index
                    FrmParete.Show()
            End Select
        End If

    End Sub

    Private Sub VideoTutorialToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VideoTutorialToolStripMenuItem.Click
        Process.Start("https://video.example/playlist/tutorial")
    End Sub
End Class
