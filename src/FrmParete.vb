''' <summary>
''' Edits the layer build-up of one wall or floor element, a ClsParetePan held in prog.pareti, and
''' shows its steady and periodic thermal results. Activated picks or creates the element, and
''' Carica loads it into the combos. Materials come from one of three connections: conn for the
''' standard tables, connUte and connUrsa for the others. CboCat sets cat, the source radio buttons
''' set provDato, and CaricaMat then fills grdMat one page at a time. A click in grdMat sets IDmat,
''' and BtnAgg adds that material at the position in updNr. Every change ends in AggiornaDati, which
''' recalculates the element and redraws the grids, the graph and the main window's node.
''' </summary>
Public Class FrmParete
    ''' <summary>
    ''' Category code: the first three characters of the item chosen in cboCat, such as "ISO",
    ''' "INA", "MUR" or "SOL". CaricaMat does nothing while it is empty.
    ''' </summary>
    Dim cat As String
    ''' <summary>
    ''' Source key taken from the Tag of the checked radio button. "ute" and "ursa" choose their own
    ''' connections, and any other value is matched against the norma column of the standard table.
    ''' An empty value makes CaricaMat clear the grid.
    ''' </summary>
    Dim provDato As String
    ''' <summary>
    ''' Value for the tipo column when provDato is "ursa". CboUrsa sets it, and it is Nothing until
    ''' the first choice there.
    ''' </summary>
    Dim tipoUrsa As String
    Dim bUte As Byte
    ''' <summary>
    ''' ID of the material clicked in grdMat. 0 means nothing is selected, and BtnAgg refuses to add
    ''' a layer in that case.
    ''' </summary>
    Dim IDmat As Integer
    ''' <summary>
    ''' 1-based layer position last clicked in grdStrati, where row 0 is the outer surface. Only
    ''' grdStrati_CellClick and the two move buttons change it; editing updNr does not.
    ''' </summary>
    Dim IDstrato As Integer
    ''' <summary>
    ''' Stays True until Load fires. Until then TxtRsi_TextChanged ignores the text that the code
    ''' writes into the Rsi and Rse boxes.
    ''' </summary>
    Dim bLoading As Boolean = True
    Dim nomeMat As String
    ''' <summary>
    ''' The element being edited. It is the same object as the entry in prog.pareti, so each edit
    ''' changes the project directly. Activated assigns it again every time the form is activated.
    ''' </summary>
    Dim parete As ClsParetePan
    ''' <summary>
    ''' 1-based position of the element in prog.pareti. A value of 0 or one past the end makes
    ''' Activated append a new element.
    ''' </summary>
    Public IDpar As Integer
    ''' <summary>
    ''' Paging of grdMat: iIni is the number of records skipped, iFin is the last record number
    ''' shown, and nRec is the page size.
    ''' </summary>
    Dim iIni As Integer
    Dim iFin As Integer
    Dim nRec As Integer = 50

    ''' <summary>
    ''' Rebuilds the choice of sources for the new category and goes back to the first page of
    ''' materials.
    ''' </summary>
    Private Sub CboCat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCat.SelectedIndexChanged
        If cboCat.SelectedIndex >= 0 Then
            IDmat = 0
            iIni = 0
            btnPrec.Enabled = False
            ' Every source is disabled first, so that afterwards only rbtDatoUte and the norma
            ' values that actually have rows for this category are enabled.
            For Each rb As RadioButton In grpDati.Controls.OfType(Of RadioButton)
                rb.Enabled = False
            Next
            rbtDatoUte.Enabled = True
            cboUrsa.Visible = False
            cat = cboCat.SelectedItem.ToString.Substring(0, 3)
            Dim cmd As New OleDb.OleDbCommand("SELECT DISTINCT norma FROM materiali WHERE cat=?", conn)
            cmd.Parameters.AddWithValue("@cat", cat)
            Dim rec As OleDb.OleDbDataReader

            rec = cmd.ExecuteReader
            Do While rec.Read
                For Each ctl As Control In grpDati.Controls
                    ' Every control in grpDati needs a Tag, because ctl.Tag.ToString fails on a
                    ' missing one. A control is enabled when its Tag equals a norma value.
                    If ctl.Tag.ToString = rec.Item("norma").ToString Then ctl.Enabled = True
                Next
            Loop

            rec.Close()

            'Aggiungi come opzione URSA
            If cat = "ISO" Then
                rbtDatoUrsa.Enabled = True
                ' cboUrsa was hidden above, so it is shown again when the source was already
                ' "ursa".
                If provDato = "ursa" Then cboUrsa.Visible = True
            ElseIf cat = "INA" Then
                ' Checking this button raises RbtDato_CheckedChanged, which sets provDato and
                ' loads materials. If no standard rows matched, the loop below unchecks the button
                ' again.
                rbtDato6946.Checked = True
            Else
                rbtDatoUrsa.Enabled = False
            End If

            ' A checked button that is now disabled belongs to a source this category lacks.
            ' Unchecking it and clearing provDato makes CaricaMat clear the grid instead of
            ' querying.
            For Each rb As RadioButton In grpDati.Controls.OfType(Of RadioButton).Where(Function(x) (x.Enabled = False))
                If rb.Checked Then
                    rb.Checked = False
                    provDato = ""
                End If
            Next
            ' Runs with iIni already reset to 0, so the list starts at its first record.
            CaricaMat()
            If cat = "INA" Then
                grpEps.Visible = True
                pnlAreaVent.Visible = False
            Else
                grpEps.Visible = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Fills grdMat with one page of materials for cat and provDato, then updates the paging
    ''' buttons and the record counter.
    ''' </summary>
    Private Sub CaricaMat(Optional ByVal azienda As String = "")
        Dim sqlStr As String
        Dim i As Integer

        If cat = "" Then Exit Sub

        ' An empty source, or "azienda" with no azienda argument, clears the grid and returns
        ' before the counter is updated.
        If provDato = "" Or (provDato = "azienda" And azienda = "") Then
            grdMat.Rows.Clear()
            Exit Sub
        End If
        With grdMat
            ' For MUR and SOL, columns 3 and 4 (mass per area and resistance) are shown in place
            ' of columns 1 and 2 (density and conductivity).
            If cat = "MUR" Or cat = "SOL" Then
                .Columns(1).Visible = False
                .Columns(2).Visible = False
                .Columns(3).Visible = True
                .Columns(4).Visible = True
            Else
                .Columns(1).Visible = True
                .Columns(2).Visible = True
                .Columns(3).Visible = False
                .Columns(4).Visible = False
            End If
        End With
        ' The "ute" table is filtered by category. The "ursa" table is filtered by tipo and keeps
        ' only rows with nr below 1.
        If provDato = "ute" Or provDato = "ursa" Then
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim valPar As String
            If provDato = "ute" Then
                sqlStr = "SELECT * FROM materiali WHERE cat = ? ORDER BY ID"
                valPar = cat
                cmd.Connection = connUte
            Else
                sqlStr = "SELECT * FROM materiali WHERE tipo = ? AND nr<1 ORDER BY ID"
                ' If no type has been chosen yet, an empty string is sent so the parameter still
                ' has a value.
                valPar = If(tipoUrsa, "")
                cmd.Connection = connUrsa
            End If
            cmd.CommandText = sqlStr
            cmd.Parameters.AddWithValue("@par", valPar)
            Dim rec As OleDb.OleDbDataReader
            Try
                rec = cmd.ExecuteReader
            Catch Eccez As Exception
                cmd.Parameters.Clear()
                If Eccez.Message Like "*trovare la tabella*" Or Eccez.Message Like "*cannot find*" Then
                    CreaTabMateriali(cmd.Connection)
                End If
                If Eccez.Message Like "*Nessun valore specificato per alcuni parametri necessari*" Then
                    Try
                        cmd.CommandText = "ALTER TABLE materiali ADD ID INTEGER DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE materiali SET ID=ind"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "ALTER TABLE materiali DROP COLUMN ind"
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        'nulla
                    End Try
                    Try
                        cmd.CommandText = "ALTER TABLE materiali ADD descr VARCHAR(255)"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE materiali SET descr=nome"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "ALTER TABLE materiali DROP COLUMN nome"
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        'nulla
                    End Try
                    Try
                        cmd.CommandText = "ALTER TABLE materiali ADD spess INTEGER DEFAULT 0"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "UPDATE materiali SET spess=spessore"
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = "ALTER TABLE materiali DROP COLUMN spessore"
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        'nulla
                    End Try
                End If
                ' The parameters were cleared at the start of the Catch, so the original query and
                ' its value are restored before retrying.
                cmd.CommandText = sqlStr
                cmd.Parameters.AddWithValue("@par", valPar)
                rec = cmd.ExecuteReader
            End Try
            ' Every record is read so that i ends as the total count, but only records iIni+1
            ' through iIni+nRec become rows. Example: iIni 50 with 120 records shows records 51 to
            ' 100.
            If Not rec.IsClosed Then
                With grdMat
                    .Rows.Clear()
                    i = 0
                    Do While rec.Read
                        i += 1
                        If i > iIni And i <= iIni + nRec Then
                            .Rows.Add()
                            .Rows(.RowCount - 1).HeaderCell.Value = rec.Item("ID").ToString
                            .Rows(.RowCount - 1).Cells(0).Value = rec.Item("descr")
                            If provDato = "ute" Or provDato = "ursa" Then
                                .Rows(.RowCount - 1).Cells(1).Value = CDbl(rec.Item("rho")).ToString("0.00")
                                .Rows(.RowCount - 1).Cells(2).Value = CDbl(rec.Item("lambda")).ToString("0.000")
                                ' These sources store thickness, so mass per area is spess·rho and
                                ' resistance is spess/lambda. Example: spess 0.1 and lambda 0.04
                                ' give a resistance of 2.50. Because these are Double values, a
                                ' lambda of 0 gives Infinity here.
                                .Rows(.RowCount - 1).Cells(3).Value = (CDbl(rec.Item("spess")) * CDbl(rec.Item("rho"))).ToString("0.0")
                                .Rows(.RowCount - 1).Cells(4).Value = (CDbl(rec.Item("spess")) / CDbl(rec.Item("lambda"))).ToString("0.00")
                            Else
                                .Rows(.RowCount - 1).Cells(1).Value = rec.Item("rho")
                                .Rows(.RowCount - 1).Cells(2).Value = rec.Item("lambda")
                                .Rows(.RowCount - 1).Cells(3).Value = rec.Item("massaSup")
                                .Rows(.RowCount - 1).Cells(4).Value = CDbl(rec.Item("res")).ToString("0.00")
                            End If
                            .Rows(.RowCount - 1).Cells(5).Value = CDbl(rec.Item("C")).ToString("0.00")
                            .Rows(.RowCount - 1).Cells(6).Value = rec.Item("mu")
                        End If
                    Loop
                    rec.Close()
                End With
            End If
        Else
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            Dim rec As OleDb.OleDbDataReader
            ' Standard materials are the rows whose norma equals the source key.
            sqlStr = "SELECT * FROM materiali WHERE cat = ? AND norma=? ORDER BY ID"
            cmd.Connection = conn
            cmd.CommandText = sqlStr
            cmd.Parameters.AddWithValue("@cat", cat)
            cmd.Parameters.AddWithValue("@norma", provDato)
            Try
                rec = cmd.ExecuteReader
            Catch ex As Exception
                ' If the query fails, the grid and the counter are left as they were.
                Exit Sub
            End Try
            If Not rec.IsClosed Then
                With grdMat
                    .Rows.Clear()
                    i = 0
                    Do While rec.Read
                        i += 1
                        If i > iIni And i <= iIni + nRec Then
                            .Rows.Add()
                            .Rows(.RowCount - 1).HeaderCell.Value = rec.Item("ID").ToString
                            .Rows(.RowCount - 1).Cells(0).Value = rec.Item("descr")
                            If provDato = "ute" Then
                                .Rows(.RowCount - 1).Cells(1).Value = CDbl(rec.Item("rho")).ToString("0.00")
                                .Rows(.RowCount - 1).Cells(2).Value = CDbl(rec.Item("lambda")).ToString("0.000")
                                .Rows(.RowCount - 1).Cells(3).Value = (CDbl(rec.Item("spess")) * CDbl(rec.Item("rho"))).ToString("0.0")
                                .Rows(.RowCount - 1).Cells(4).Value = (CDbl(rec.Item("spess")) / CDbl(rec.Item("lambda"))).ToString("0.00")
                            Else
                                .Rows(.RowCount - 1).Cells(1).Value = rec.Item("rho")
                                .Rows(.RowCount - 1).Cells(2).Value = rec.Item("lambda")
                                .Rows(.RowCount - 1).Cells(3).Value = rec.Item("massaSup")
                                .Rows(.RowCount - 1).Cells(4).Value = CDbl(rec.Item("res")).ToString("0.00")
                            End If
                            .Rows(.RowCount - 1).Cells(5).Value = CDbl(rec.Item("C")).ToString("0.00")
                            .Rows(.RowCount - 1).Cells(6).Value = rec.Item("mu")
                        End If
                    Loop
                    rec.Close()
                End With
            End If

        End If
        ' Example: 120 records with iIni 50 enables Next, sets iFin to 100 and shows "Elementi
        ' 51-100 su 120". With iIni 100, Next is disabled and iFin becomes 120.
        If i > iIni + nRec Then
            btnSucc.Enabled = True
            iFin = iIni + nRec
        Else
            btnSucc.Enabled = False
            iFin = i
        End If
        lblNrElem.Text = "Elementi " & (iIni + 1).ToString & "-" & iFin & " su " & i
    End Sub

    Private Sub Txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpess.KeyPress, txtEpsInt.KeyPress, txtEpsEst.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    Private Sub GrdMat_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMat.CellClick
        Dim recMat As OleDb.OleDbDataReader
        Dim cmdMat As OleDb.OleDbCommand
        If e.RowIndex < 0 Then Exit Sub
        ' The row header holds the record ID as text, written by CaricaMat. IDmat stays non-zero
        ' until the category or the source changes.
        IDmat = grdMat.Rows(e.RowIndex).HeaderCell.Value
        ' Runs the same source and filter that CaricaMat used, with the clicked ID added.
        If provDato = "ute" Or provDato = "ursa" Then
            cmdMat = New OleDb.OleDbCommand
            If provDato = "ute" Then
                cmdMat.CommandText = "SELECT * FROM materiali WHERE cat = ? AND ID = " & IDmat
                cmdMat.Parameters.AddWithValue("@cat", cat)
                cmdMat.Connection = connUte
            Else
                cmdMat.CommandText = "SELECT * FROM materiali WHERE  ID = " & IDmat & " AND nr<1"
                cmdMat.Connection = connUrsa
            End If
        Else
            Dim cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
            cmd.CommandText = "SELECT * FROM materiali WHERE cat = ? AND norma=? AND ID = " & IDmat
            cmd.Parameters.AddWithValue("@cat", cat)
            cmd.Parameters.AddWithValue("@norma", provDato)
            cmd.Connection = conn
            cmdMat = cmd
            ' The opening-area panel is shown only for the standard air-cavity material with ID 2,
            ' the same case that BtnAgg checks.
            pnlAreaVent.Visible = cat = "INA" And IDmat = 2
        End If

        ' Reads the first matching row. Its thickness becomes the default value in txtSpess.
        recMat = cmdMat.ExecuteReader
        recMat.Read()
        txtSpess.Text = recMat.Item("spess").ToString
        nomeMat = recMat.Item("descr").ToString
        recMat.Close()
    End Sub

    ''' <summary>
    ''' Checks the inputs, builds the material from its source, and puts it into parete.materiali at
    ''' position updNr, either inserting it or replacing the layer there depending on rbtIns and
    ''' rbtSost.
    ''' </summary>
    Private Sub BtnAgg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgg.Click
        Dim IDnew As Integer
        If IDmat = 0 Then
            MsgBox("Selezionare il materiale")
            Exit Sub
        End If
        If cat = "INA" Then
            ' Each emissivity is accepted when it is above 0 and at most 1.
            If Val(ZenvozoUtil.VirgPunto(txtEpsEst.Text)) <= 0 Or Val(ZenvozoUtil.VirgPunto(txtEpsEst.Text)) > 1 Then
                MsgBox("L'emissività deve essere maggiore di 0 e minore di 1")
                txtEpsEst.Focus()
                Exit Sub
            End If
            If Val(ZenvozoUtil.VirgPunto(txtEpsInt.Text)) <= 0 Or Val(ZenvozoUtil.VirgPunto(txtEpsInt.Text)) > 1 Then
                MsgBox("L'emissività deve essere maggiore di 0 e minore di 1")
                txtEpsInt.Focus()
                Exit Sub
            End If
            ' The opening area is checked only for air-cavity material 2, in the unit shown by
            ' lblUmAreaVent.
            If IDmat = 2 AndAlso (Val(ZenvozoUtil.VirgPunto(txtAreaVent.Text)) < 500 Or Val(ZenvozoUtil.VirgPunto(txtAreaVent.Text)) > 1500) Then
                MsgBox("L'area delle aperture deve essere maggiore di 500 e minore di 1500 " & lblUmAreaVent.Text)
                txtAreaVent.Focus()
                Exit Sub
            End If
        End If
        If Val(ZenvozoUtil.VirgPunto(txtSpess.Text)) = 0 Then
            MsgBox("Inserire spessore")
            txtSpess.Focus()
            Exit Sub
        End If
        ' Position is 1-based. Any value past the last layer appends the material at the end.
        IDnew = CInt(updNr.Value)
        If IDnew < 1 Then
            MsgBox("Inserire posizione")
            updNr.Focus()
            Exit Sub
        End If
        Dim mat As New ClsMateriale With {.cat = cat, .ID = IDmat}
        If provDato = "ute" Then
            ' ApriMateriale returns a collection, and only its first item is used. A conductivity
            ' of 0 is rejected because the layer's resistance is thickness divided by
            ' conductivity.
            mat = modIO.ApriMateriale(cat, IDmat, connUte, "", "")(0)
            If mat.Lambda = 0 Then
                MsgBox("Selezionare un materiale con conduttività maggiore di zero")
                Exit Sub
            Else
                mat.bUte = 1
            End If
        ElseIf provDato = "ursa" Then
            ' One choice can return several materials. The first one takes the thickness typed in
            ' and goes to position IDnew, either inserted or replacing the layer there. The others
            ' are inserted directly after it, in order. Example: IDnew 2 with three materials
            ' fills positions 2, 3 and 4.
            Dim matColl = ApriMaterialeUrsa(IDmat)
            mat = matColl(0).Clone
            mat.Spess = Val(ZenvozoUtil.VirgPunto(txtSpess.Text))
            mat.bUte = 0
            If IDnew > parete.materiali.Count Then
                parete.materiali.Add(mat)
            Else
                If rbtIns.Checked Then
                    parete.materiali.Insert(IDnew - 1, mat)
                Else
                    parete.materiali(IDnew - 1) = mat.Clone()
                End If
            End If
            If matColl.Count > 1 Then
                For i As Integer = 1 To matColl.Count - 1
                    mat = matColl(i).Clone
                    If IDnew + i - 1 > parete.materiali.Count Then
                        parete.materiali.Add(mat)
                    Else
                        parete.materiali.Insert(IDnew + i - 1, mat)
                    End If
                Next
            End If

        Else
            mat = modIO.ApriMateriale(mat.cat, IDmat, conn, provDato, "")(0)
            mat.bUte = 0
        End If
        ' The "ursa" branch has already placed its layers in the list.
        If provDato <> "ursa" Then
            mat.Spess = Val(ZenvozoUtil.VirgPunto(txtSpess.Text))

            ' Air cavities take the element's orientation, capped at 1 as in
            ' CboOrient_SelectedIndexChanged, and both emissivities; the opening area is stored
            ' only when mat.Vent is 1.
            If mat.cat = "INA" Then
                mat.Orient = Math.Min(parete.Orient, 1)
                mat.EpsEst = Val(ZenvozoUtil.VirgPunto(txtEpsEst.Text))
                mat.EpsInt = Val(ZenvozoUtil.VirgPunto(txtEpsInt.Text))
                If mat.Vent = 1 Then
                    mat.areaVent = Val(ZenvozoUtil.VirgPunto(txtAreaVent.Text))
                End If
            End If
            ' Replacing means removing the layer at IDnew and then inserting the new one at the
            ' same index. Example: with 3 layers and IDnew 2, the old second layer is removed and
            ' the new one takes position 2.
            If rbtSost.Checked AndAlso IDnew <= parete.materiali.Count Then
                parete.materiali.RemoveAt(IDnew - 1)
            End If
            If IDnew > parete.materiali.Count Then
                parete.materiali.Add(mat)
            Else
                parete.materiali.Insert(IDnew - 1, mat)
            End If
        End If

        AggiornaDati()
    End Sub

    ''' <summary>
    ''' Loads the element's description, orientation and surface types into the controls, then
    ''' redraws everything.
    ''' </summary>
    Public Sub Carica()
        Dim i As Integer

        'Carica la parete 
        txtDescr.Text = parete.descr
        ' Orientation maps to combo index 1 − Orient: 1 gives 0, 0 gives 1, −1 gives 2 and −2
        ' gives 3. Orient values above 1 are clamped to index 0, and
        ' CboOrient_SelectedIndexChanged keeps such values as they are.
        i = 1 - parete.Orient
        If i < 0 Then i = 0
        cboOrient.SelectedIndex = i
        cboSupI.SelectedIndex = parete.BsupI
        ' cboSupE lists different items depending on orientation, so the item is found by its
        ' indice and not by its position.
        For Each cboItem As ClsCboItem In cboSupE.Items.OfType(Of ClsCboItem).Where(Function(x) (x.indice = parete.BsupE))
            cboSupE.SelectedItem = cboItem
        Next
        AggiornaDati()

    End Sub
    ''' <summary>
    ''' Writes layer Index (1-based) into the grdStrati row with the same number. Row 0 is kept for
    ''' the outer surface.
    ''' </summary>
    Private Sub AggiornaRiga(ByVal Index As Integer)
        Dim mat As ClsMateriale
        Dim colore As Color
        mat = parete.materiali(Index - 1)
        With grdStrati
            colore = ColoreUrsa(mat.cat)
            .Rows(Index).HeaderCell.Value = Index.ToString
            .Rows(Index).Cells(0).Style.BackColor = colore
            .Rows(Index).Cells(0).Value = mat.cat
            If mat.bUte = 1 Then
                .Rows(Index).Cells(1).Style.ForeColor = Color.Blue
            Else
                .Rows(Index).Cells(1).Style.ForeColor = applCol.ColTesti
            End If
            .Rows(Index).Cells(1).Value = mat.descr
            .Rows(Index).Cells(2).Value = mat.Spess.ToString("0.0000")
            .Rows(Index).Cells(3).Value = mat.Rho.ToString("0")
            .Rows(Index).Cells(4).Value = mat.Lambda.ToString("0.000")
            .Rows(Index).Cells(5).Value = mat.C.ToString("0")
            ' A Mu of −1 is shown as "var" instead of a number.
            If mat.Mu = -1 Then
                .Rows(Index).Cells(6).Value = "var"
            Else
                .Rows(Index).Cells(6).Value = mat.Mu.ToString("0")
            End If
            .Rows(Index).Cells(7).Value = mat.MassaSup.ToString("0.0")

            ' Layers before position Bvent show "-" for resistance and equivalent thickness.
            ' Example: with Bvent 3, rows 1 and 2 show "-".
            If parete.Bvent > Index Then
                .Rows(Index).Cells(8).Value = "-"
                .Rows(Index).Cells(9).Value = "-"
            Else
                ' A ventilated air cavity shows resDebVent in place of its ordinary resistance.
                If mat.cat = "INA" And mat.Vent = 1 Then
                    .Rows(Index).Cells(8).Value = mat.resDebVent.ToString("0.000")
                Else
                    .Rows(Index).Cells(8).Value = mat.Res.ToString("0.000")
                End If
                .Rows(Index).Cells(9).Value = mat.SpEq.ToString("0.000")
            End If
            .Rows(Index).Cells(10).Value = (mat.Diff * 1000000).ToString("0.000")
        End With
    End Sub
    ''' <summary>
    ''' Recalculates the element and refreshes every view of it. CalcMassaSup and CalcU must run
    ''' before the steady results are read, and CalcF before grdDin is filled.
    ''' </summary>
    Private Sub AggiornaDati()

        Dim i As Integer

        parete.CalcMassaSup()
        parete.CalcU()

        Try
            With grdStrati
                .Rows.Clear()
                ' The grid gets Count+2 rows: outer surface, then one row per layer, then inner
                ' surface.
                .Rows.Add(parete.materiali.Count + 2)
                i = 1
                For Each mat As ClsMateriale In parete.materiali
                    AggiornaRiga(i)
                    i = i + 1
                Next
                .Rows(0).Cells(1).Value = "Superficie esterna"
                ' When Bvent is set, the outer surface resistance is shown as "-".
                If parete.Bvent > 0 Then
                    .Rows(0).Cells(8).Value = "-"
                    .Rows(0).Cells(9).Value = "-"
                Else
                    .Rows(0).Cells(8).Value = parete.Rse.ToString("0.000")
                    .Rows(0).Cells(9).Value = parete.RseEst.ToString("0.000")
                End If
                .Rows(0).Cells(2).Style.BackColor = Color.White

                .Rows(.Rows.Count - 1).Cells(1).Value = "Superficie interna"
                .Rows(.Rows.Count - 1).Cells(8).Value = parete.Rsi.ToString("0.000")
                .Rows(.Rows.Count - 1).Cells(9).Value = parete.RsiEst.ToString("0.000")
                .Rows(.Rows.Count - 1).Cells(2).Style.BackColor = Color.White
                Try
                    .CurrentCell = Nothing 'a volte reca popblematica dopo aver inserito uanua per cui uso cosà
                Catch ex As Exception

                End Try

            End With
        Catch ex As Exception

        End Try
        With grdRis
            .Rows(0).Cells(0).Value = parete.Spess.ToString("0.000")
            .Rows(1).Cells(0).Value = parete.MassaSup.ToString("0.00")
            .Rows(2).Cells(0).Value = parete.MassaSupInt.ToString("0.00")
            ' Resistance is shown as 1/U. When U is 0, "0.00" is written instead of dividing.
            If parete.U = 0 Then
                .Rows(3).Cells(0).Value = "0.00"
            Else
                .Rows(3).Cells(0).Value = (1 / parete.U).ToString("0.00")
            End If
            .Rows(4).Cells(0).Value = parete.U.ToString("0.000")
            .Rows(5).Cells(0).Value = parete.Chi.ToString("0.0")
        End With

        GraficoUrsa(picGraf, parete, 10, 20, 10, 20, 1, "", 0, 0, 100)

        parete.CalcF()
        With grdDin
            .Rows(0).Cells(0).Value = parete.U.ToString("0.000")
            .Rows(0).Cells(1).Value = parete.Uest.ToString("0.000")
            .Rows(1).Cells(0).Value = parete.ParInerz.Yie.ToString("0.000")
            .Rows(1).Cells(1).Value = parete.ParInerz.YieEst.ToString("0.000")
            .Rows(2).Cells(0).Value = parete.ParInerz.Fa.ToString("0.000")
            .Rows(2).Cells(1).Value = parete.ParInerz.FaEst.ToString("0.000")
            ' The time lag in decimal hours is split into hours and minutes. Example: 7.75 becomes
            ' "7h 45'".
            .Rows(3).Cells(0).Value = Fix(parete.ParInerz.Phi) & "h " & (60 * (parete.ParInerz.Phi - Fix(parete.ParInerz.Phi))).ToString("0") & "'"
            .Rows(3).Cells(1).Value = Fix(parete.ParInerz.PhiEst) & "h " & (60 * (parete.ParInerz.PhiEst - Fix(parete.ParInerz.PhiEst))).ToString("0") & "'"
            .Rows(4).Cells(0).Value = parete.ParInerz.ChiInt.ToString("0.00")
            .Rows(4).Cells(1).Value = parete.ParInerz.ChiIntEst.ToString("0.00")
            .Rows(5).Cells(0).Value = parete.ParInerz.ChiEst.ToString("0.00")
            .Rows(5).Cells(1).Value = parete.ParInerz.ChiEstEst.ToString("0.00")
            .Rows(6).Cells(0).Value = parete.ParInerz.Yii.ToString("0.000")
            .Rows(6).Cells(1).Value = parete.ParInerz.YiiEst.ToString("0.000")
            .Rows(7).Cells(0).Value = parete.ParInerz.Yee.ToString("0.000")
            .Rows(7).Cells(1).Value = parete.ParInerz.YeeEst.ToString("0.000")
        End With

        ' In insert mode, the position moves past the last layer, so the next material is appended
        ' at the end.
        If rbtIns.Checked Then updNr.Value = parete.materiali.Count + 1

        ' For ground (2) or a ventilated crawl space (3), the element's U is copied into the
        ' ground-contact data. Under ground it is stored as wall values when Orient > 0 and as the
        ' floor value otherwise.
        If parete.BsupE < 4 Then
            Dim cterr As ClsControTerra = parete.CondSup.controTerra
            Select Case parete.BsupE
                Case 2
                    If parete.Orient > 0 Then 'muro
                        cterr.Umuro = parete.U
                        cterr.Spess = parete.Spess
                    Else 'pavimento
                        cterr.Upav = parete.U
                    End If
                Case 3

                    cterr.UpavSosp = parete.U
            End Select
            lblUterra.Text = cterr(parete.Orient).ToString("0.000")
        End If
        FrmMainPan.AggiornaNodo(parete, IDpar)
    End Sub

    ''' <summary>
    ''' Deletes the layer at the position in updNr after asking the user to confirm.
    ''' </summary>
    Private Sub BtnElim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnElim.Click
        Dim IDele As Integer

        IDele = CInt(updNr.Value)
        If IDele < 1 Or IDele > parete.materiali.Count Then
            MsgBox("Selezionare lo strato da eliminare")
            Exit Sub
        End If
        If MsgBox("Eliminare " & parete.materiali(IDele - 1).descr & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        parete.materiali.RemoveAt(IDele - 1)
        AggiornaDati()

    End Sub

    ''' <summary>
    ''' Attaches the form to the main window and prepares the fixed row headers. Their order must
    ''' match the row indexes that AggiornaDati writes to.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        MdiParent = FrmMainPan
        Size = FrmMainPan.MisuraInt
        ColFormUrsa(Me)

        For Each col As DataGridViewColumn In grdStrati.Columns.OfType(Of Windows.Forms.DataGridViewColumn).Where(Function(x) (Not x.Index = 2))
            col.DefaultCellStyle.BackColor = Color.White
        Next
        ' Column 2 is the thickness, and it is the only column that GrdStrati_CellEndEdit applies
        ' back to the element.
        grdStrati.Columns(2).DefaultCellStyle.BackColor = Color.LightYellow

        With grdRis
            .Rows.Add(6)
            .Rows(0).HeaderCell.Value = "Spessore [m]"
            .Rows(1).HeaderCell.Value = "Massa superficiale [kg/m²]"
            .Rows(2).HeaderCell.Value = "Massa superficiale esclusi intonaci [kg/m²]"
            .Rows(3).HeaderCell.Value = "Resistenza [m²K/W]"
            .Rows(4).HeaderCell.Value = "Trasmittanza [W/m²K]"
            .Rows(5).HeaderCell.Value = "Capacità termica totale [kJ/m²K]"
        End With

        With grdDin
            .Rows.Add(8)
            .Rows(0).HeaderCell.Value = "Trasmittanza [W/m²K]"
            .Rows(1).HeaderCell.Value = "Trasmittanza periodica [W/m²K]"
            .Rows(2).HeaderCell.Value = "Attenuazione"
            .Rows(3).HeaderCell.Value = "Sfasamento"
            .Rows(4).HeaderCell.Value = "Capacità termica interna [kJ/m²K]"
            .Rows(5).HeaderCell.Value = "Capacità termica esterna [kJ/m²K]"
            .Rows(6).HeaderCell.Value = "Ammettenza interna [W/m²K]"
            .Rows(7).HeaderCell.Value = "Ammettenza esterna [W/m²K]"
        End With


    End Sub

    ''' <summary>
    ''' Activated fires on every return to the form, so the element is reloaded and the combos and
    ''' grids are rebuilt each time. IDpar 0 (the Progetto menu opens the editor without one) or
    ''' past the end of prog.pareti adds a new ClsParetePan to it, so later activations find it.
    ''' </summary>
    Private Sub FrmParete_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If IDpar < 1 Or IDpar > prog.pareti.Count Then
            prog.pareti.Add(New ClsParetePan(prog.clima) With {.descr = "Nuova stratigrafia"})
            IDpar = prog.pareti.Count
        End If
        parete = prog.pareti(IDpar - 1)
        Carica()
    End Sub

    ''' <summary>
    ''' Only the thickness column of layer rows is handled. Row 0 and the last row are the surface
    ''' rows.
    ''' </summary>
    Private Sub GrdStrati_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdStrati.CellEndEdit
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 1 AndAlso e.RowIndex <> grdStrati.RowCount - 1 Then
            Dim cella As DataGridViewCell = grdStrati.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ZenvozoForm.ValCella(cella.Value, 0, 1000, 0)
            ' Grid row r holds layer r−1 of parete.materiali.
            parete.materiali(e.RowIndex - 1).Spess = Val(ZenvozoUtil.VirgPunto(grdStrati.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString))
            ' AggiornaDati rebuilds the rows, so it runs once the grid has ended the edit: Mono's
            ' EndEdit still uses the edited cell after this event.
            BeginInvoke(New MethodInvoker(AddressOf AggiornaDati))
        End If
    End Sub

    ''' <summary>
    ''' Swaps the selected layer with the one before it, then selects it at its new position.
    ''' Example: IDstrato 3 swaps list indexes 1 and 2 and becomes 2.
    ''' </summary>
    Private Sub BtnSu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSu.Click
        If IDstrato <= 1 Or IDstrato > parete.materiali.Count Then Exit Sub
        Dim temp As ClsMateriale = parete.materiali(IDstrato - 2)
        parete.materiali(IDstrato - 2) = parete.materiali(IDstrato - 1)
        parete.materiali(IDstrato - 1) = temp
        IDstrato -= 1
        AggiornaDati()
        ' Set after AggiornaDati, which in insert mode moves updNr to the end.
        updNr.Value = IDstrato
    End Sub

    ''' <summary>
    ''' Swaps the selected layer with the one after it. The outer surface row (0) and the last layer
    ''' are ignored.
    ''' </summary>
    Private Sub BtnGiu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGiu.Click
        If IDstrato = 0 Or IDstrato >= parete.materiali.Count Then Exit Sub
        Dim temp As ClsMateriale = parete.materiali(IDstrato - 1)
        parete.materiali(IDstrato - 1) = parete.materiali(IDstrato)
        parete.materiali(IDstrato) = temp
        IDstrato += 1
        AggiornaDati()
        updNr.Value = IDstrato

    End Sub

    Private Sub FrmParete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bLoading = False
    End Sub

    ''' <summary>
    ''' The ground-contact dialog works on the element at IDpar. Its result is shown again after the
    ''' dialog closes.
    ''' </summary>
    Private Sub BtnUterra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUterra.Click
        FrmControTerra.IDpar = IDpar
        FrmControTerra.ShowDialog()
        lblUterra.Text = parete.CondSup.controTerra(parete.Orient).ToString("0.000")
    End Sub

    Private Sub TxtAreaVent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAreaVent.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Index 0 gives orientation 1, 1 gives 0, 2 gives −1 and 3 gives −2. Choosing index 0 keeps
    ''' any Orient already at 1 or above.
    ''' </summary>
    Private Sub CboOrient_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrient.SelectedIndexChanged
        Dim i As Integer = 1 - cboOrient.SelectedIndex
        If i = 1 Then
            If parete.Orient < 1 Then parete.Orient = i
        Else
            parete.Orient = i
        End If
        ' The opening-area unit is per metre when Orient > 0 and per square metre otherwise.
        If parete.Orient > 0 Then
            lblUmAreaVent.Text = "mm²/m"
            lblUmAreaVent1.Text = "mm²/m)"
        Else
            lblUmAreaVent.Text = "mm²/m²"
            lblUmAreaVent1.Text = "mm²/m²)"
        End If

        ' Air-cavity layers follow the element's orientation, capped at 1.
        For Each mat As ClsMateriale In parete.materiali.Where(Function(x) x.cat.Equals("INA"))
            mat.Orient = parete.Orient
            If mat.Orient > 0 Then mat.Orient = 1
        Next

        AggSupE()
        AggiornaDati()

    End Sub

    ''' <summary>
    ''' Rebuilds the list of outer-surface types allowed by the orientation and the inner-surface
    ''' type, then selects the element's BsupE again.
    ''' </summary>
    Private Sub AggSupE()
        Dim cbi As ClsCboItem

        With cboSupE
            ' Clearing the list raises CboSupE_SelectedIndexChanged with index −1, which returns
            ' without changing anything.
            .Items.Clear()

            ' Orientation −2 forces both sides to heated and locks both combos. If cboSupI was not
            ' already 0, setting it runs CboSupI_SelectedIndexChanged, which calls AggSupE again.
            If parete.Orient = -2 Then
                cboSupI.SelectedIndex = 0 'risclaldato
                cbi = New ClsCboItem("Riscaldato", 0)
                .Items.Add(cbi)
                .SelectedIndex = 0 'riscaldato
                cboSupI.Enabled = False
                cboSupE.Enabled = False
            Else
                cboSupI.Enabled = True
                cboSupE.Enabled = True

                ' Heated and unheated neighbours are offered only when the inner side is heated
                ' (BsupI 0). Ground is offered unless Orient is 0, and a ventilated crawl space
                ' only when Orient is −1.
                If parete.BsupI = 0 Then
                    cbi = New ClsCboItem("Riscaldato", 0)
                    .Items.Add(cbi)
                    cbi = New ClsCboItem("Non riscaldato", 1)
                    .Items.Add(cbi)
                End If
                If parete.Orient <> 0 Then
                    cbi = New ClsCboItem("Terreno", 2)
                    .Items.Add(cbi)
                    If parete.Orient = -1 Then
                        cbi = New ClsCboItem("Vespaio aerato", 3)
                        .Items.Add(cbi)
                    End If
                End If
                cbi = New ClsCboItem("Esterno", 4)
                .Items.Add(cbi)

                For Each cboItem As ClsCboItem In cboSupE.Items.OfType(Of ClsCboItem).Where(Function(x) (x.indice = parete.BsupE))
                    cboSupE.SelectedItem = cboItem
                Next

                ' If the stored type is no longer allowed, the last item ("Esterno", indice 4) is
                ' selected. Its change handler then writes 4 into BsupE.
                If .SelectedIndex = -1 Then .SelectedIndex = .Items.Count - 1
            End If

            ' Rsi and Rse are read only after BsupE and BsupI are set, so the boxes show values
            ' for the current surface types.
            txtRsi.Text = parete.Rsi.ToString
            txtRse.Text = parete.Rse.ToString
        End With

        FrmMainPan.AggiornaNodo(parete, IDpar)

    End Sub

    Private Sub CboSupI_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupI.SelectedIndexChanged
        If cboSupI.SelectedIndex < 0 Then Exit Sub
        ' The inner combo's index is used as BsupI directly. The outer list depends on it, so it
        ' is rebuilt.
        parete.BsupI = cboSupI.SelectedIndex
        AggSupE()
    End Sub

    Private Sub CboSupE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupE.SelectedIndexChanged
        If cboSupE.SelectedIndex < 0 Then Exit Sub

        ' The item's indice is stored, not its position, because the list contents vary.
        parete.BsupE = CType(cboSupE.SelectedItem, ClsCboItem).indice
        txtRsi.Text = parete.Rsi.ToString
        txtRse.Text = parete.Rse.ToString
        FrmMainPan.AggiornaNodo(parete, IDpar)
        AggiornaDati()

        If parete.BsupE = 2 Or parete.BsupE = 3 Then
            grpTerra.Visible = True
            If parete.BsupE = 3 Then
                lblTrasmTerra.Text = "Trasmittanza sistema solaio-vespaio aerato"
            Else
                If parete.Orient > 0 Then
                    lblTrasmTerra.Text = "Trasmittanza sistema parete-terreno"
                Else
                    lblTrasmTerra.Text = "Trasmittanza sistema solaio-terreno"
                End If
            End If
        Else
            grpTerra.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Both resistance boxes share this handler. The Tag "e" marks the outer box, and the other box
    ''' is the inner one.
    ''' </summary>
    Private Sub TxtRsi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRsi.TextChanged, txtRse.TextChanged
        If bLoading Then Exit Sub
        Dim txt As TextBox = CType(sender, TextBox)
        If txt.Tag.ToString = "e" Then
            parete.Rse = Val(ZenvozoUtil.VirgPunto(txt.Text))
        Else
            parete.Rsi = Val(ZenvozoUtil.VirgPunto(txt.Text))
        End If
        AggiornaDati()
    End Sub

    ''' <summary>
    ''' Goes back one page, stopping at the first page.
    ''' </summary>
    Private Sub btnPrec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrec.Click
        iIni -= nRec
        If iIni <= 0 Then
            iIni = 0
            btnPrec.Enabled = False
        End If
        CaricaMat()

    End Sub

    ''' <summary>
    ''' Goes forward one page. CaricaMat disables this button on the last page.
    ''' </summary>
    Private Sub btnSucc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSucc.Click
        iIni += nRec
        CaricaMat()
        btnPrec.Enabled = True
    End Sub

    Private Sub txtDescr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescr.TextChanged
        parete.descr = txtDescr.Text
    End Sub

    Private Sub RbtDato_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtDato11552.CheckedChanged, rbtDato10351.CheckedChanged, rbtDato10351n.CheckedChanged, rbtDato10456.CheckedChanged, rbtDato10355.CheckedChanged, rbtDato6946.CheckedChanged, rbtDatoUte.CheckedChanged, rbtDatoUrsa.CheckedChanged
        Dim rbt As RadioButton = sender
        If rbt.Checked Then
            ' A row chosen in the previous source is not a material of this one.
            IDmat = 0
            ' The Tag is "ute", "ursa" or a norma value.
            provDato = rbt.Tag.ToString
            If provDato = "ursa" Then
                cboUrsa.Visible = True
                ' Resetting the type can raise CboUrsa_SelectedIndexChanged, which reloads with
                ' the previous tipoUrsa. Clearing the grid afterwards removes those rows until a
                ' type is chosen.
                cboUrsa.SelectedIndex = -1
                grdMat.Rows.Clear()
            Else
                cboUrsa.Visible = False
                CaricaMat()
            End If
        End If
    End Sub

    Private Sub CboUrsa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUrsa.SelectedIndexChanged
        ' Indexes 0 to 6 map to the tipo values below. An index of −1 leaves tipoUrsa unchanged.
        Select Case cboUrsa.SelectedIndex + 1
            Case 1
                tipoUrsa = "XPS ECO"
            Case 2
                tipoUrsa = "XPS"
            Case 3
                tipoUrsa = "Terra"
            Case 4
                tipoUrsa = "GW"
            Case 5
                tipoUrsa = "Pureone"
            Case 6
                tipoUrsa = "Tectonic"
            Case 7
                tipoUrsa = "WW"
        End Select
        CaricaMat()
    End Sub

    ''' <summary>
    ''' Grid row number equals layer position. The surface rows only set the position and then
    ''' return.
    ''' </summary>
    Private Sub grdStrati_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdStrati.CellClick
        If e.RowIndex < 0 Then Exit Sub

        IDstrato = e.RowIndex
        updNr.Value = IDstrato
        If IDstrato = 0 Or IDstrato > parete.materiali.Count Then Exit Sub

        Dim mat As ClsMateriale = parete.materiali(IDstrato - 1)
        ' For an air-cavity layer, the emissivity and opening-area boxes are filled from the
        ' layer, ready for BtnAgg to use again.
        If mat.cat = "INA" Then
            grpEps.Visible = True
            txtEpsEst.Text = mat.EpsEst.ToString
            txtEpsInt.Text = mat.EpsInt.ToString
            If mat.Vent = 1 Then
                pnlAreaVent.Visible = True
                txtAreaVent.Text = mat.areaVent.ToString

            Else
                pnlAreaVent.Visible = False

            End If
        Else
            grpEps.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Highlights the grid row for the typed position. Positions outside 1 to Rows.Count−2, which
    ''' are the layer rows, only clear the selection.
    ''' </summary>
    Private Sub UpdNr_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updNr.ValueChanged
        grdStrati.ClearSelection()
        Dim r As Integer = CInt(updNr.Value)

        If grdStrati.Rows.Count = 0 Or r < 1 Or r > grdStrati.Rows.Count - 2 Then Exit Sub

        grdStrati.Rows(r).Selected = True

    End Sub

End Class
