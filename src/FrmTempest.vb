''' <summary>
''' Shows, for one wall of the project, a 24-hour table of outside air temperature, irradiance and
''' outer and inner surface temperatures, plus a chart. Each activation builds a new ClsTempEst from
''' the wall at position IDpar - 1, so IDpar counts from 1 and must be set before the form is shown.
''' carica then sets the controls from that object. The colour, absorption, orientation and
''' irradiance handlers each change te and call scriviTemp to refill the grid and chart. Handlers do
''' nothing while bLoading is True, that is, until Load has run.
''' </summary>
Public Class FrmTempest
    Dim bLoading As Boolean = True
    Dim te As ClsTempEst
    Public IDpar As Integer


    Private Sub frmTempest_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        te = New ClsTempEst(prog.pareti.Item(IDpar - 1))
        ' The new ClsTempEst takes the absorption factor shown in txtAlpha.
        te.Alpha = Val(VirgPunto(txtAlpha.Text))
        carica()
    End Sub
    Private Sub carica()
        Dim c As Object
        ' Orient 0 means a horizontal surface; a positive value is a vertical direction matched
        ' against each radio button's Tag. Checking that button raises its handler, which writes
        ' back the same value.
        If te.Orient > 0 Then
            pnlVert.Visible = True
            rbtOrientOrizz.Visible = False
            rbtOrientOrizz.Checked = False
            For Each c In pnlVert.Controls
                If c.GetType.Name = "RadioButton" Then
                    If CInt(CType(c, RadioButton).Tag) = te.Orient Then
                        CType(c, RadioButton).Checked = True
                        Exit For
                    End If
                End If
            Next
        Else
            pnlVert.Visible = False
            rbtOrientOrizz.Visible = True
            rbtOrientOrizz.Checked = True
            For Each c In pnlVert.Controls
                If c.GetType.Name = "RadioButton" Then
                    CType(c, RadioButton).Checked = False
                End If
            Next
        End If

        ' Birr multiplies the irradiance: 1 keeps it and 0 removes it, so a checked box means
        ' irradiance is ignored.
        If te.Birr = 1 Then
            chkIrr.Checked = False
        Else
            chkIrr.Checked = True
        End If
 
        scriviTemp()
    End Sub

    Private Sub frmTempest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Handlers raised before this point return early; te is still Nothing until the first
        ' activation.
        bLoading = False

    End Sub

    Public Sub New()
        InitializeComponent()
        With grdTE
            Dim r As Integer
            ' Rows 0 to 23 carry the headers 1 to 24, and scriviTemp writes hour i into row i - 1.
            .Rows.Add(24)
            For r = 1 To 24
                .Rows(r - 1).HeaderCell.Value = r.ToString
            Next
        End With

        ColFormUrsa(Me)
        pnlNero.BackColor = Color.Black
        pnlRosso.BackColor = Color.Red
        pnlVerde.BackColor = Color.Green
        Me.MdiParent = FrmMainPan
    End Sub
    Private Sub rbtCol_CheckedChanged(sender As Object, e As EventArgs) Handles rbtColChiaro.CheckedChanged, rbtColMedio.CheckedChanged, rbtColScuro.CheckedChanged
        If bLoading Then Exit Sub

        ' The button's Tag holds an absorption value as text; setting txtAlpha raises TextChanged,
        ' which updates te.
        txtAlpha.Text = CType(sender, RadioButton).Tag.ToString
    End Sub

    Private Sub txtAlpha_TextChanged(sender As Object, e As EventArgs) Handles txtAlpha.TextChanged
        If bLoading Then Exit Sub

        te.Alpha = Val(VirgPunto(txtAlpha.Text))
        scriviTemp()
    End Sub

    Private Sub txtAlpha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlpha.KeyPress
        e.KeyChar = Reali(e.KeyChar)
    End Sub

    Private Sub rbtOrient_CheckedChanged(sender As Object, e As EventArgs) Handles rbtOrientOrizz.CheckedChanged, rbtOrientNE.CheckedChanged, rbtOrientO.CheckedChanged, rbtOrientNO.CheckedChanged, rbtOrientSE.CheckedChanged, rbtOrientSO.CheckedChanged, rbtOrientS.CheckedChanged, rbtOrientN.CheckedChanged, rbtOrientE.CheckedChanged
        If bLoading Then Exit Sub

        Dim r As RadioButton

        r = sender
        If r.Checked Then
            ' Tag 0 is the horizontal button; Orient is reset only when it is still vertical.
            If CInt(r.Tag) = 0 Then
                If te.Orient > 0 Then te.Orient = 0
            Else
                te.Orient = CInt(r.Tag)
            End If
            scriviTemp()
        End If

    End Sub
    Private Sub scriviTemp()
        Dim i As Integer

        With grdTE
            For i = 1 To 24
                .Rows(i - 1).Cells(0).Value = prog.clima.TempOraEst(i).ToString("0.00")
                ' For example, with Birr = 0 an irradiance of 500 for that hour and orientation is
                ' shown as 0.0.
                .Rows(i - 1).Cells(1).Value = (te.Birr * prog.clima.Irrg(i, te.Orient)).ToString("0.0")
                .Rows(i - 1).Cells(2).Value = te.TsupEst(i).ToString("0.00")
                .Rows(i - 1).Cells(3).Value = te.TsupInt(i).ToString("0.00")
            Next
        End With

        ' The chart is redrawn from te after every change, so it stays in step with the grid.
        GraficoTE(picTemp, te, "", 0, 0)
    End Sub

    Private Sub chkIrr_CheckedChanged(sender As Object, e As EventArgs) Handles chkIrr.CheckedChanged
        If bLoading Then Exit Sub

        If chkIrr.Checked Then
            te.Birr = 0
        Else
            te.Birr = 1
        End If
        scriviTemp()
    End Sub

    Private Sub pnlVert_Paint(sender As Object, e As PaintEventArgs) Handles pnlVert.Paint

    End Sub

    Private Sub grdTE_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdTE.CellContentClick

    End Sub
End Class
