''' <summary>
''' Lists every ClsParetePan in prog.pareti in grdPareti and lets the user add, import, duplicate,
''' delete, reorder, save and open each one. Three views are kept in step: the list, the grid and
''' the child nodes of the third top-level node of FrmMainPan.trvProg. Each change to the list is
''' followed by Aggiorna, which rebuilds the grid from scratch and enables or disables the main
''' form's save menu items. Rows are identified by their 1-based header text, held in IDpar, and
''' IDpar - 1 indexes both the list and the tree nodes, so all three must keep the same order.
''' </summary>
Public Class FrmPareti
    ''' <summary>
    ''' 1-based position of the structure last added or clicked, so it is one more than its list
    ''' index.
    ''' </summary>
    Dim IDpar As Integer

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = FrmMainPan
        Me.Size = FrmMainPan.MisuraInt
        ColFormUrsa(Me)
        BtnInfo.BackColor = Color.White
    End Sub

    Private Sub BtnAgg_Click(sender As Object, e As EventArgs) Handles btnAgg.Click
        ' A structure is created only when the position dialog is confirmed; its orientation and
        ' the two boundary codes come from that dialog.
        If frmPosiz.ShowDialog = DialogResult.OK Then
            Dim par As New ClsParetePan(prog.clima) With {.descr = "Nuova stratigrafia", .Orient = frmPosiz.orient, .BsupE = frmPosiz.bSupE, .BsupI = frmPosiz.bSupI}
            prog.pareti.Add(par)
            ' After the Add, Count equals the new item's 1-based position.
            IDpar = prog.pareti.Count
            With FrmMainPan.trvProg.Nodes(0).Nodes(2)
                ' A node is appended only while the tree has fewer children than the list, so the
                ' node count never goes past the list count; its Tag is its 1-based position, e.g.
                ' the fourth node gets 4.
                If .Nodes.Count < prog.pareti.Count Then
                    .Nodes.Add("Nuova stratigrafia")
                    .Nodes(.Nodes.Count - 1).Tag = .Nodes.Count
                End If
            End With
            Aggiorna()
        End If
    End Sub

    Private Sub FrmPareti_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' Rebuilds on each activation so the grid shows the list as it is at that moment.
        Aggiorna()
    End Sub

    Private Sub Aggiorna()
        Dim tipo As String

        With grdPareti.Rows
            .Clear()
            ' With an empty list the grid stays empty and the three save menu items are disabled.
            If prog.pareti.Count = 0 Then
                FrmMainPan.mnuItemSalva.Enabled = False
                FrmMainPan.mnuItemSalvaNome.Enabled = False
                FrmMainPan.mnuItemSalvaArch.Enabled = False
                Exit Sub
            Else
                FrmMainPan.mnuItemSalva.Enabled = True
                FrmMainPan.mnuItemSalvaNome.Enabled = True
                FrmMainPan.mnuItemSalvaArch.Enabled = True
            End If
            ' All rows are added at once and then filled by index.
            .Add(prog.pareti.Count)
            For i = 0 To prog.pareti.Count - 1
                Dim par As ClsParetePan = prog.pareti.Item(i)
                ' Le condizioni interne possono essere cambiate: CalcU ricalcola gli esiti delle verifiche.
                par.CalcU()
                With .Item(i)
                    .HeaderCell.Value = (i + 1).ToString
                    ' Orient 0 is Copertura when BsupE is 4 and Solaio otherwise; -1 and -2 are
                    ' Solaio; any other value is Parete.
                    Select Case par.Orient
                        Case 0
                            If par.BsupE = 4 Then
                                tipo = "Copertura"
                            Else
                                tipo = "Solaio"
                            End If
                        Case -1, -2
                            tipo = "Solaio"
                        Case Else
                            tipo = "Parete"
                    End Select
                    ' BsupE 0 or 1 adds interna when Orient is positive and interno otherwise; 2
                    ' or 3 adds controterra; any other value adds esterno only for Orient -1 and
                    ' esterna only for positive Orient. E.g. Orient 0 with BsupE 4 stays just
                    ' Copertura, and Orient -2 with BsupE 5 stays just Solaio.
                    Select Case par.BsupE
                        Case 0, 1
                            If par.Orient > 0 Then
                                tipo &= " interna"
                            Else
                                tipo &= " interno"
                            End If
                        Case 2, 3
                            tipo &= " controterra"
                        Case Else
                            If par.Orient = -1 Then
                                tipo &= " esterno"
                            ElseIf par.Orient > 0 Then
                                tipo &= " esterna"
                            End If
                    End Select
                    .Cells(0).Value = tipo
                    .Cells(1).Value = par.descr
                    .Cells(2).Value = par.U.ToString("0.000")
                    .Cells(3).Value = par.Yie.ToString("0.000")
                    ' BsupI 0 together with BsupE 1 shows the break icon; otherwise bCond 0, 1 and
                    ' 2 pick the pass, warning and fail icons, and any other value leaves the cell
                    ' unset.
                    If par.BsupI = 0 And par.BsupE = 1 Then
                        .Cells(5).Value = My.Resources.break
                    Else
                        Select Case par.bCond
                            Case 0
                                .Cells(5).Value = My.Resources.verif
                            Case 1
                                .Cells(5).Value = My.Resources.TriangoloEscl
                            Case 2
                                .Cells(5).Value = My.Resources.Nverif
                        End Select
                    End If
                    If par.BmuffaSup = 1 Then     'se il rischio muffa è superato la verifica non è soddisfatta
                        .Cells(4).Value = My.Resources.Nverif
                    Else
                        .Cells(4).Value = My.Resources.verif
                    End If

                    ' Fixed captions for the action columns 6 to 9 that GrdPareti_CellClick
                    ' dispatches on.
                    .Cells(6).Value = "Analizza"
                    .Cells(7).Value = "Duplica"
                    .Cells(8).Value = "Elimina"
                    .Cells(9).Value = "Salva"
                End With
            Next
        End With
    End Sub
    Private Sub GrdPareti_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdPareti.CellClick
        ' Clicks on the column header have RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            ' The header text written by Aggiorna as i + 1 is converted back to Integer here.
            IDpar = grdPareti.Rows(e.RowIndex).HeaderCell.Value.ToString
            Select Case e.ColumnIndex
                Case 6 'analizza
                    ' Selects the matching tree node, then hides this form and opens FrmParete on
                    ' the same 1-based position.
                    FrmMainPan.trvProg.SelectedNode = FrmMainPan.trvProg.Nodes(0).Nodes.Item("ndPareti").Nodes(IDpar - 1)
                    Me.Hide()
                    FrmParete.IDpar = IDpar
                    FrmParete.Show()

                Case 7
                    Dim par As ClsParetePan
                    ' The clone is appended at the end, so AggiornaNodo receives the new Count as
                    ' its 1-based position.
                    par = prog.pareti(IDpar - 1).Clone
                    prog.pareti.Add(par)
                    Aggiorna()
                    FrmMainPan.AggiornaNodo(par, prog.pareti.Count)
                Case 8
                    If MessageBox.Show("Eliminare la struttura '" & prog.pareti(IDpar - 1).descr & "'?", "Elimina", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                        ' The list, the grid and the tree must stay in step. After removing the
                        ' node, later nodes and all their children are renumbered to their new
                        ' 1-based positions.
                        prog.pareti.RemoveAt(IDpar - 1)
                        Aggiorna()
                        With FrmMainPan.trvProg.Nodes(0).Nodes("ndPareti")
                            .Nodes.RemoveAt(IDpar - 1)
                            ' Example: with five items, deleting the second leaves four; the nodes
                            ' at indices 1 to 3 get Tags 2, 3 and 4, and each child gets its
                            ' parent's Tag.
                            For i = IDpar - 1 To prog.pareti.Count - 1
                                .Nodes(i).Tag = i + 1
                                If .Nodes(i).Nodes.Count > 0 Then
                                    For j = 0 To .Nodes(i).Nodes.Count - 1
                                        .Nodes(i).Nodes(j).Tag = i + 1
                                    Next
                                End If
                            Next
                        End With
                    End If

                Case 9
                    ' The success message appears only when SalvaParArch returns a positive value.
                    Dim mex As Integer = SalvaParArch(IDpar, 0)
                    If mex > 0 Then
                        MessageBox.Show("Salvataggio effettuato")
                    End If

            End Select
        End If

    End Sub

    Private Sub BtnArch_Click(sender As Object, e As EventArgs) Handles btnArch.Click

        ' Only a non-Nothing parete is added, and it is added as a clone; the dialog is closed and
        ' disposed in both cases.
        FrmApriPar.ShowDialog()
        If FrmApriPar.parete IsNot Nothing Then
            Dim par As ClsParetePan = FrmApriPar.parete.Clone
            prog.pareti.Add(par)
            With FrmMainPan.trvProg.Nodes(0).Nodes(2)
                If .Nodes.Count < prog.pareti.Count Then
                    ' This is the same guarded append as in BtnAgg_Click, except that the node is
                    ' named after the imported description.
                    .Nodes.Add(par.descr)
                    .Nodes(.Nodes.Count - 1).Tag = .Nodes.Count
                End If
            End With
            Aggiorna()
        End If
        FrmApriPar.Close()
        FrmApriPar.Dispose()
    End Sub

    Private Sub BtnSu_Click(sender As Object, e As EventArgs) Handles btnSu.Click
        If prog.pareti.Any Then
            ' Works on the current cell's row, and the first row cannot move up. Items i - 1 and i
            ' swap, both tree nodes are refreshed at positions i and i + 1, and the moved row
            ' stays selected.
            Dim i As Integer = grdPareti.CurrentCell.RowIndex
            If i < 1 Then Exit Sub
            Dim par As ClsParetePan
            par = prog.pareti.Item(i - 1)
            prog.pareti.Item(i - 1) = prog.pareti.Item(i)
            prog.pareti.Item(i) = par
            Aggiorna()
            FrmMainPan.AggiornaNodo(prog.pareti.Item(i - 1), i)
            FrmMainPan.AggiornaNodo(par, i + 1)
            grdPareti.CurrentCell = grdPareti.Rows(i - 1).Cells(0)
        End If
    End Sub

    Private Sub BtnGiu_Click(sender As Object, e As EventArgs) Handles btnGiu.Click
        If prog.pareti.Any Then
            Dim i As Integer = grdPareti.CurrentCell.RowIndex
            ' The last row cannot move down. E.g. with i = 0, items 0 and 1 swap and the tree
            ' nodes at positions 1 and 2 are refreshed.
            If i >= grdPareti.Rows.Count - 1 Then Exit Sub
            Dim par As ClsParetePan
            par = prog.pareti.Item(i)
            prog.pareti.Item(i) = prog.pareti.Item(i + 1)
            prog.pareti.Item(i + 1) = par
            Aggiorna()
            FrmMainPan.AggiornaNodo(prog.pareti.Item(i), i + 1)
            FrmMainPan.AggiornaNodo(par, i + 2)
            grdPareti.CurrentCell = grdPareti.Rows(i + 1).Cells(0)
        End If
    End Sub

    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles BtnInfo.Click
        FrmInfoFAQ.ShowDialog()
    End Sub
End Class
