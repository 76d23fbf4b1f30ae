' Shows, for one wall of the current project, how its U value compares with tabulated reference or
' limit values for the climate zone, plus a summer check on irradiance, surface mass and periodic
' transmittance. Each time the form is activated, Carica picks the wall, works out the U to
' compare and hides every grid. Then CaricaNuovo (project type 1) or CaricaEsist (any other type)
' shows and fills only the grids that apply. CaricaEsist colours the limit cells through ConfrUlim
' and, for project type 3, also fills and colours a third grid through ConfrUdetr. The constructor
' creates the grid rows that all of these routines index.
Imports PridaVex.ZenvozoRif

Public Class FrmUlim
    ''' <summary>
    ''' The wall being shown, replaced on every Carica either from the project list or by a new wall
    ''' built on the project climate.
    ''' </summary>
    Private parete As ClsParetePan
    ''' <summary>
    ''' One-based position of the wall in prog.pareti; 0, a negative value or any value past the
    ''' list end makes Carica use a fresh wall instead, so the list is never indexed out of range.
    ''' </summary>
    Public IDpar As Integer
    ''' <summary>
    ''' U value shown in lblU and compared against the grids; Carica sets it before any grid is
    ''' filled, so ConfrUlim and ConfrUdetr read the current value.
    ''' </summary>
    Private Uconfr As Double
    Private Sub Carica()
        lblLoc.Text = prog.clima.Comune & " (" & prog.clima.Sigla & ")"
        lblGG.Text = prog.clima.GG.ToString
        lblZC.Text = prog.clima.Zc

        ' Converts the one-based IDpar to the list's zero-based index; for example IDpar 3 reads
        ' Item(2).
        If IDpar > 0 And IDpar <= prog.pareti.Count Then
            parete = prog.pareti.Item(IDpar - 1)
        Else
            parete = New ClsParetePan(prog.clima)
        End If

        ' For BsupE 2 or 3 the comparison value comes from CondSup.controTerra for the wall's
        ' orientation rather than from the wall's own U.
        If parete.BsupE = 2 Or parete.BsupE = 3 Then
            Uconfr = parete.CondSup.controTerra(parete.Orient)
        Else
            Uconfr = parete.U
        End If

        lblU.Text = Uconfr.ToString("0.000")

        ' Everything is hidden first, so a grid shown on an earlier activation for another project
        ' type does not stay visible; the branch below shows only what it fills.
        GrdUrif.Visible = False
        grdUlim.Visible = False
        GrdUdetr.Visible = False
        lblNota.Visible = False
        grpYie.Visible = False

        If prog.TipoProg = 1 Then
            CaricaNuovo()
        Else
            CaricaEsist()
        End If
    End Sub
    Private Sub CaricaNuovo()
        With GrdUrif
            .Visible = True
            ' Both rows are made visible again on each load because the Lombardia case hides row
            ' 0, and a later activation may show a project in another region; row 1's header is
            ' reset for the same reason.
            .Rows.Item(0).Visible = True
            .Rows.Item(1).Visible = True

            .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2019/2021"
            If prog.clima.Regione = "LOMBARDIA" Then
                .Rows(0).Visible = False
                .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2016"
            ElseIf prog.clima.Regione = "EMILIA" Then
                .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2017/19/21"
            End If

            ' For these two combinations of BsupE and BsupI both rows show Usep instead of a
            ' tabulated value.
            If (parete.BsupE = 0 And parete.BsupI = 0) Or (parete.BsupI = 1 And parete.BsupE = 4) Then
                .Rows.Item(0).Cells.Item(0).Value = Usep
                .Rows.Item(1).Cells.Item(0).Value = Usep
            Else
                DefUrif(prog.clima.Zc, 0)
                ' Orient 0, 1 or more (walls) and -1 select column 0, 1 and 2 of the table. Its
                ' first index matches the grid row.
                Select Case parete.Orient
                    Case 0
                        .Rows.Item(0).Cells.Item(0).Value = Urif(0, 0)
                        .Rows.Item(1).Cells.Item(0).Value = Urif(1, 0)
                    Case Is >= 1
                        .Rows.Item(0).Cells.Item(0).Value = Urif(0, 1)
                        .Rows.Item(1).Cells.Item(0).Value = Urif(1, 1)
                    Case -1
                        .Rows.Item(0).Cells.Item(0).Value = Urif(0, 2)
                        .Rows.Item(1).Cells.Item(0).Value = Urif(1, 2)
                End Select
            End If
        End With

        grpYie.Visible = True
        With grdYie
            ' Row 0 holds the site irradiance and passes only below 290; the same threshold
            ' decides below whether rows 1 and 2 get a verdict at all.
            .Rows(0).Cells(0).Value = prog.clima.Ims.ToString("0.0")
            .Rows(0).Cells(1).Value = "< 290"
            If prog.clima.Ims < 290 Then
                .Rows(0).Cells(2).Value = My.Resources.verif
            Else
                .Rows(0).Cells(2).Value = My.Resources.Nverif
            End If

            .Rows(1).Cells(0).Value = parete.MassaSupInt.ToString("0.0")
            .Rows(1).Cells(1).Value = "> 230"
            ' The mass check applies only when irradiance is 290 or more and the element has
            ' Orient 1 or more; otherwise the row gets the break image instead of a verdict.
            If prog.clima.Ims < 290 Or parete.Orient < 1 Then
                .Rows(1).Cells(2).Value = My.Resources.break
            Else
                If parete.MassaSupInt > 230 Then
                    .Rows(1).Cells(2).Value = My.Resources.verif
                Else
                    .Rows(1).Cells(2).Value = My.Resources.Nverif
                End If
            End If

            .Rows(2).Cells(0).Value = parete.Yie.ToString("0.000")
            Dim lim As Double
            ' Limit for periodic transmittance: 0.18 for Orient 0, 0.1 for Orient above 0, and 0
            ' for any negative Orient, which the next test treats as no limit.
            If parete.Orient = 0 Then
                lim = 0.18
            ElseIf parete.Orient > 0 Then
                lim = 0.1
            Else
                lim = 0
            End If
            .Rows(2).Cells(1).Value = lim

            ' No verdict when irradiance is under 290, when the limit is 0, or when an element
            ' with Orient above 0 already passes on mass above 230. Example: Orient 1, irradiance
            ' 300, mass 200 and Yie 0.08 give a limit of 0.1; none of these cases applies, and
            ' 0.08 < 0.1 shows verif.
            If prog.clima.Ims < 290 Or lim = 0 Or (parete.Orient > 0 And parete.MassaSupInt > 230) Then
                .Rows(2).Cells(2).Value = My.Resources.break
            Else
                If parete.Yie < lim Then
                    .Rows(2).Cells(2).Value = My.Resources.verif
                Else
                    .Rows(2).Cells(2).Value = My.Resources.Nverif
                End If
            End If
        End With

    End Sub
    Private Sub CaricaEsist()
        ' The note label is shown only in this branch.
        lblNota.Visible = True

        With grdUlim
            .Visible = True
            .Rows.Item(0).Visible = True
            .Rows.Item(1).Visible = True

            .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2021"
            If prog.clima.Regione = "LOMBARDIA" Then
                .Rows(0).Visible = False
                .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2016"
            ElseIf prog.clima.Regione = "EMILIA" Then
                .Rows(1).HeaderCell.Value = "Dal 1°gennaio 2017/19/21"
            End If

            If (parete.BsupE = 0 And parete.BsupI = 0) Or (parete.BsupI = 1 And parete.BsupE = 4) Then
                .Rows.Item(0).Cells.Item(0).Value = Usep
                .Rows.Item(1).Cells.Item(0).Value = Usep
            Else
                ' Unlike DefUrif, the limit table also takes the region, so Ulim depends on both
                ' zone and region.
                DefUlim(prog.clima.Zc, prog.clima.Regione, 0)
                Select Case parete.Orient
                    Case 0
                        .Rows.Item(0).Cells.Item(0).Value = Ulim(0, 0)
                        .Rows.Item(1).Cells.Item(0).Value = Ulim(1, 0)
                    Case Is >= 1
                        .Rows.Item(0).Cells.Item(0).Value = Ulim(0, 1)
                        .Rows.Item(1).Cells.Item(0).Value = Ulim(1, 1)
                    Case -1
                        .Rows.Item(0).Cells.Item(0).Value = Ulim(0, 2)
                        .Rows.Item(1).Cells.Item(0).Value = Ulim(1, 2)
                End Select
            End If
            ' Colouring has to follow the filling above, because ConfrUlim reads the values now in
            ' the cells.
            ConfrUlim()
        End With

        ' Project type 3 adds the Udetr grid alongside the limit grid.
        If prog.TipoProg = 3 Then
            With GrdUdetr
                .Visible = True
                DefUdetr(prog.clima.Zc)
                Select Case parete.Orient
                    Case 0
                        .Rows.Item(0).Cells.Item(0).Value = Udetr(0, 0)
                        .Rows.Item(1).Cells.Item(0).Value = Udetr(1, 0)
                    Case Is >= 1
                        .Rows.Item(0).Cells.Item(0).Value = Udetr(0, 1)
                        .Rows.Item(1).Cells.Item(0).Value = Udetr(1, 1)
                    Case -1
                        .Rows.Item(0).Cells.Item(0).Value = Udetr(0, 2)
                        .Rows.Item(1).Cells.Item(0).Value = Udetr(1, 2)
                End Select
                ConfrUdetr()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Colours each Udetr cell red when its table value is not above Uconfr and green when it is;
    ''' for example 0.30 against a Uconfr of 0.35 turns red, while 0.40 turns green. The selection
    ''' colour is copied so that a selected cell keeps its verdict colour. CDbl needs each cell to
    ''' hold a value it can convert to a number.
    ''' </summary>
    Private Sub ConfrUdetr()
        With GrdUdetr
            If CDbl(.Rows.Item(0).Cells.Item(0).Value) <= Uconfr Then
                .Rows.Item(0).Cells.Item(0).Style.BackColor = Drawing.Color.Red
            Else
                .Rows.Item(0).Cells.Item(0).Style.BackColor = Drawing.Color.Green
            End If
            If CDbl(.Rows.Item(1).Cells.Item(0).Value) <= Uconfr Then
                .Rows.Item(1).Cells.Item(0).Style.BackColor = Drawing.Color.Red
            Else
                .Rows.Item(1).Cells.Item(0).Style.BackColor = Drawing.Color.Green
            End If

            .Rows.Item(0).Cells.Item(0).Style.SelectionBackColor = .Rows.Item(0).Cells.Item(0).Style.BackColor
            .Rows.Item(1).Cells.Item(0).Style.SelectionBackColor = .Rows.Item(1).Cells.Item(0).Style.BackColor
        End With
    End Sub
    ''' <summary>
    ''' Same red and green rule as ConfrUdetr, applied to the two cells of the limit grid.
    ''' </summary>
    Private Sub ConfrUlim()
        With grdUlim
            If CDbl(.Rows.Item(0).Cells.Item(0).Value) <= Uconfr Then
                .Rows.Item(0).Cells.Item(0).Style.BackColor = Drawing.Color.Red
            Else
                .Rows.Item(0).Cells.Item(0).Style.BackColor = Drawing.Color.Green
            End If
            If CDbl(.Rows.Item(1).Cells.Item(0).Value) <= Uconfr Then
                .Rows.Item(1).Cells.Item(0).Style.BackColor = Drawing.Color.Red
            Else
                .Rows.Item(1).Cells.Item(0).Style.BackColor = Drawing.Color.Green
            End If
            .Rows.Item(0).Cells.Item(0).Style.SelectionBackColor = .Rows.Item(0).Cells.Item(0).Style.BackColor
            .Rows.Item(1).Cells.Item(0).Style.SelectionBackColor = .Rows.Item(1).Cells.Item(0).Style.BackColor
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the whole display on every activation, so the values are read again each time the
    ''' form comes back into focus.
    ''' </summary>
    Private Sub FrmUlim_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        Call Carica()
    End Sub

    ''' <summary>
    ''' Sets the MDI parent and the size from FrmMainPan and creates the fixed rows; the load
    ''' routines index rows 0 and 1, and rows 0 to 2 of grdYie, so these rows must exist.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = FrmMainPan
        ModUrsa.ColFormUrsa(Me)
        Size = FrmMainPan.MisuraInt()

        With GrdUrif
            .Rows.Add(2)
            ' Default headers; Carica overwrites row 1's header on each activation according to
            ' the region.
            .Rows.Item(0).HeaderCell.Value = "dal 1° ottobre 2015"
            .Rows.Item(1).HeaderCell.Value = "dal 1° gennaio 2019/2021"
        End With

        With grdUlim
            .Rows.Add(2)
            .Rows.Item(0).HeaderCell.Value = "dal 1° ottobre 2015"
            .Rows.Item(1).HeaderCell.Value = "dal 1° gennaio 2021"
            ' White text stays readable on the red or green backgrounds that ConfrUlim sets.
            .Rows.Item(0).Cells.Item(0).Style.ForeColor = System.Drawing.Color.White
            .Rows.Item(1).Cells.Item(0).Style.ForeColor = System.Drawing.Color.White
        End With
        With GrdUdetr
            .Rows.Add(2)
            .Rows.Item(0).HeaderCell.Value = "fino al 5 ottobre 2020"
            .Rows.Item(1).HeaderCell.Value = "dal 6 ottobre 2020"
            .Rows.Item(0).Cells.Item(0).Style.ForeColor = System.Drawing.Color.White
            .Rows.Item(1).Cells.Item(0).Style.ForeColor = System.Drawing.Color.White
        End With
        With grdYie
            .Rows.Add(3)
            .Rows.Item(0).HeaderCell.Value = "Irradianza media del mese di massima insolazione [W/m²]"
            .Rows.Item(1).HeaderCell.Value = "Massa superficiale esclusi intonaci [kg/m²]"
            .Rows.Item(2).HeaderCell.Value = "Trasmittanza termica periodica [W/m²K]"
        End With

    End Sub

    ''' <summary>
    ''' Hides this form rather than closing it, then shows FrmTempest.
    ''' </summary>
    Private Sub BtnTempest_Click(sender As Object, e As EventArgs)
        Me.Hide()
        FrmTempest.Show()
    End Sub

    ''' <summary>
    ''' Nothing is filled on load; all filling happens on Activated.
    ''' </summary>
    Private Sub FrmUlim_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub grdUlim_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdUlim.CellContentClick

    End Sub
End Class
