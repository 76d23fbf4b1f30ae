''' <summary>
''' Archivio dei materiali dell'utente (connUte, tabella materiali) per categoria, come FrmParete li
''' elenca sotto "Materiali utente": aggiunge, modifica ed elimina un materiale. Il calore specifico si
''' scrive in J/kgK (SalvaMateriale lo registra in kcal/kgK). Le intercapedini d'aria mancano: l'editor
''' non legge la conduttività di un'intercapedine dell'utente.
''' </summary>
Public Class FrmArchMat
    Dim cat As String = ""
    Dim IDmat As Integer

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
        cboCat.SelectedIndex = 0
    End Sub

    Private Sub CboCat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboCat.SelectedIndexChanged
        cat = cboCat.SelectedItem.ToString.Substring(0, 3)
        CaricaMat()
    End Sub

    Private Sub CaricaMat()
        Nuovo()
        grdMat.Rows.Clear()
        Dim cmd As New OleDb.OleDbCommand("SELECT * FROM materiali WHERE cat = ? ORDER BY ID", connUte)
        cmd.Parameters.AddWithValue("@cat", cat)
        Dim rst As OleDb.OleDbDataReader = cmd.ExecuteReader
        Do While rst.Read
            Dim r As Integer = grdMat.Rows.Add(rst("descr"), CDbl(rst("spess")).ToString("0.000"), CDbl(rst("rho")).ToString("0.00"),
                                               CDbl(rst("lambda")).ToString("0.000"), (CDbl(rst("C")) * CalToJ).ToString("0"), rst("mu"))
            grdMat.Rows(r).HeaderCell.Value = rst("ID").ToString
        Loop
        rst.Close()
        grdMat.ClearSelection()
    End Sub

    Private Sub GrdMat_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdMat.CellClick
        If e.RowIndex < 0 Then Exit Sub
        IDmat = CInt(grdMat.Rows(e.RowIndex).HeaderCell.Value)
        Dim mat As ClsMateriale = ApriMateriale(cat, IDmat, connUte)(0)
        txtDescr.Text = mat.descr
        txtSpess.Text = mat.Spess.ToString
        txtRho.Text = mat.Rho.ToString
        txtLambda.Text = mat.Lambda.ToString
        txtC.Text = mat.C.ToString("0")
        txtMu.Text = mat.Mu.ToString
    End Sub

    Private Sub Nuovo() Handles btnNuovo.Click
        IDmat = 0
        For Each t As TextBox In {txtDescr, txtSpess, txtRho, txtLambda, txtC, txtMu}
            t.Text = ""
        Next
        grdMat.ClearSelection()
    End Sub

    ''' <summary>Un materiale nuovo prende l'ID più alto dell'archivio più 1; uno modificato tiene il suo.</summary>
    Private Sub BtnSalva_Click(sender As Object, e As EventArgs) Handles btnSalva.Click
        If txtDescr.Text.Trim = "" Then
            MsgBox("Inserire la descrizione del materiale")
            txtDescr.Focus()
            Exit Sub
        End If
        Dim mat As New ClsMateriale With {.cat = cat, .descr = txtDescr.Text.Trim}
        mat.Spess = Val(VirgPunto(txtSpess.Text))
        mat.Lambda = Val(VirgPunto(txtLambda.Text))
        mat.Rho = Val(VirgPunto(txtRho.Text))
        mat.C = Val(VirgPunto(txtC.Text))
        mat.Mu = Val(VirgPunto(txtMu.Text))
        If mat.Lambda <= 0 Then
            MsgBox("Inserire una conduttività maggiore di zero")
            txtLambda.Focus()
            Exit Sub
        End If
        Dim cmd As New OleDb.OleDbCommand("SELECT MAX(ID) FROM materiali", connUte)
        If IDmat = 0 Then
            Dim max As Object = cmd.ExecuteScalar
            IDmat = If(IsDBNull(max), 0, CInt(max)) + 1
        Else
            ' SalvaMateriale aggiunge una riga: quella di prima si toglie.
            ImpostaComando(cmd, "DELETE FROM materiali WHERE cat = ? AND ID = ?", cat, IDmat)
            cmd.ExecuteNonQuery()
        End If
        SalvaMateriale(connUte, mat, IDmat)
        CaricaMat()
    End Sub

    Private Sub BtnElimina_Click(sender As Object, e As EventArgs) Handles btnElimina.Click
        If IDmat = 0 Then
            MsgBox("Selezionare il materiale")
            Exit Sub
        End If
        If MsgBox("Eliminare " & txtDescr.Text & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Dim cmd As New OleDb.OleDbCommand("", connUte)
        ImpostaComando(cmd, "DELETE FROM materiali WHERE cat = ? AND ID = ?", cat, IDmat)
        cmd.ExecuteNonQuery()
        CaricaMat()
    End Sub

    ''' <summary>
    ''' I valori di riferimento della conduttività secondo UNI 10351, accanto all'archivio: FrmInfoMat
    ''' si chiude nascondendosi, cioè è fatta per Show (Mono non chiude una ShowDialog con Hide).
    ''' </summary>
    Private Sub BtnInfo_Click(sender As Object, e As EventArgs) Handles btnInfo.Click
        FrmInfoMat.Show()
        FrmInfoMat.BringToFront()
    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSpess.KeyPress, txtRho.KeyPress, txtLambda.KeyPress, txtC.KeyPress, txtMu.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub
End Class
