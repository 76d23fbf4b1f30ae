' Shows and edits the climate data of the project's location, held in prog.clima, which every
' handler reads or writes directly. The constructor fills the province list from the prov table
' and sets up the fixed rows of the grids. Each activation runs Carica, which puts the stored
' province, municipality, reference province, altitude and project type back into the controls.
' Choosing a province cascades: the municipality list and the reference-province list are
' reloaded, and selecting a reference province refreshes the seasonal, monthly and hourly data.
' Label TextChanged events act as triggers, so writing the degree-days label updates the zone
' label, which recomputes the transmittance tables.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Math

Public Class FrmClima

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ModUrsa.ColFormUrsa(Me)
        ' Opens as an MDI child of the main window and takes the size that window reports in
        ' MisuraInt.
        Me.MdiParent = FrmMainPan
        Me.Size = FrmMainPan.MisuraInt

        Dim cmd As Data.OleDb.OleDbCommand
        Dim reg As Data.OleDb.OleDbDataReader

        ' ConnCli must already be open for ExecuteReader. Each item is stored as the text "sigla -
        ' prov", and later code gets the sigla back by taking the first two characters, so an item
        ' such as "XX - Name" yields "XX".
        cmd = New Data.OleDb.OleDbCommand("SELECT ID,sigla,prov FROM prov ORDER BY prov", prog.clima.ConnCli)

        reg = cmd.ExecuteReader()

        If Not reg.IsClosed Then

            Do While reg.Read()
                cboProv.Items.Add(reg("sigla").ToString & " - " & reg("prov").ToString)
            Loop
        End If
        reg.Close()

        ' ScriviMedieMese writes rows 0 to 11 of grdCli, so those rows must exist before a
        ' province is chosen.
        ZenvozoForm.MesiGrd(grdCli, 0)


        With grdIrr
            ' One row per hour, with headers 1 to 24. ScriviProgEst fills column 0 for every hour,
            ' but fills the irradiance columns only for hours 5 to 19.
            For i As Integer = 1 To 24
                .Rows.Add()
                .Rows(i - 1).HeaderCell.Value = i.ToString
            Next

        End With

        ' Places lblIrrOra just past the first data column, above the irradiance columns.
        lblIrrOra.Left = grdIrr.Left + grdIrr.RowHeadersWidth + grdIrr.Columns(0).Width

        ' The row order Coperture, Pareti, Pavimenti must match the second index of Urif, Ulim and
        ' Udetr, which LblZona_TextChanged writes row by row.
        With grdUrif
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Coperture"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Pareti"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Pavimenti"
        End With

        With grdUlim
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Coperture"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Pareti"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Pavimenti"
        End With

        With GrdUdetr
            .Rows.Add()
            .Rows(0).HeaderCell.Value = "Coperture"
            .Rows.Add()
            .Rows(1).HeaderCell.Value = "Pareti"
            .Rows.Add()
            .Rows(2).HeaderCell.Value = "Pavimenti"
        End With


    End Sub


    ''' <summary>
    ''' Activated fires every time the form regains focus, so the controls are brought back in line
    ''' with prog.clima each time.
    ''' </summary>
    Private Sub FrmClima_Activated(sender As System.Object, e As System.EventArgs) Handles Me.Activated

        Carica()
    End Sub


    Private Sub Carica()

        Dim cli As ClsClima = prog.clima
        Dim ogg As Object
        Dim item As ClsCboItem

        ' Alt and SiglaRif are copied first because selecting a province below fires
        ' CboProv_SelectedIndexChanged. That handler rewrites txtAlt through ScriviCoord, and
        ' selecting index 0 of the rebuilt cboProv2 overwrites SiglaRif with the main province.
        Dim altc As Double = cli.Alt
        Dim provRif As String = cli.SiglaRif

        ' The degree-days choice is restored only for IndNorma other than 0. For the other
        ' standard, RbtNorma_CheckedChanged hides grpGG and forces rbtGGdpr.
        If cli.IndNorma = 0 Then
            rbtNorma94.Checked = True
        Else
            rbtNorma16.Checked = True

            If cli.IndGG = 1 Then
                rbtGGnorma.Checked = True
            Else
                rbtGGdpr.Checked = True
            End If

        End If

        ' Items are matched by their first two characters. If none matches, the selection stays as
        ' it was and no cascade runs.
        For Each provc As Object In cboProv.Items
            If provc.ToString.Substring(0, 2) = cli.Sigla Then
                cboProv.SelectedItem = provc
                Exit For
            End If
        Next

        ' cboComune holds only the municipalities loaded by the province cascade above, so this
        ' lookup works only after the province has been selected.
        For Each ogg In cboComune.Items

            item = CType(ogg, ClsCboItem)
            If item.indice = cli.IDcomune Then
                cboComune.SelectedItem = item
                Exit For
            End If

        Next

        ' Uses the saved provRif, because the cascade has already reset SiglaRif to the main
        ' province.
        For Each provc As Object In cboProv2.Items
            If provc.ToString.Substring(0, 2) = provRif Then
                cboProv2.SelectedItem = provc
                Exit For
            End If
        Next
        ' Restores the saved altitude after ScriviCoord overwrote it. TxtAlt_TextChanged then
        ' writes it back into Alt and redraws the tables.
        txtAlt.Text = altc.ToString

        ' Values other than 1 to 3 leave the radio buttons as they are.
        Select Case prog.TipoProg

            Case 1
                RbtTipoProg1.Checked = True
            Case 2
                RbtTipoProg2.Checked = True
            Case 3
                RbtTipoProg3.Checked = True
        End Select
    End Sub


    Private Sub CboProv_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProv.SelectedIndexChanged

        Dim item As ClsCboItem

        Dim cmd As Data.OleDb.OleDbCommand
        Dim reg As Data.OleDb.OleDbDataReader

        Dim ProvConf As String
        Dim ListaConf As New List(Of String)

        ' Sigla is stored before ScriviCoord reads prog.clima back into the labels. Writing lblGG
        ' there can start the zone chain.
        prog.clima.Sigla = cboProv.SelectedItem.ToString.Substring(0, 2)
        ScriviCoord()

        cmd = New Data.OleDb.OleDbCommand("", prog.clima.ConnCli)

        cboComune.Items.Clear()
        cmd.CommandText = "SELECT ID, sigla, comune FROM comuni WHERE sigla = ? ORDER BY comune"
        ' OleDb binds ? placeholders by position, so the parameter name is not used for binding.
        ' This single parameter is also reused by the confProv query below.
        cmd.Parameters.AddWithValue("sigla", prog.clima.Sigla)

        reg = cmd.ExecuteReader

        Do While reg.Read()
            item = New ClsCboItem
            item.testo = reg("comune").ToString
            item.indice = CInt(reg("ID"))

            cboComune.Items.Add(item)

        Loop
        reg.Close()

        ProvConf = ""
        cboProv2.Items.Clear()
        cboProv2.Text = ""

        ' The chosen province itself is always the first entry, so selecting index 0 below makes
        ' it the default reference province.
        cboProv2.Items.Add(cboProv.SelectedItem.ToString)

        cmd.CommandText = "SELECT * FROM confProv WHERE sigla = ? ORDER BY siglaConf"

        reg = cmd.ExecuteReader

        Do While reg.Read()
            ' Adds one placeholder per confProv row. For example, three rows give "?,?,?,", and
            ' the trailing comma is trimmed to "?,?,?".
            ProvConf = ProvConf & "?,"
            ListaConf.Add(reg("siglaConf").ToString)
        Loop
        reg.Close()
        ProvConf = ProvConf.Substring(0, ProvConf.Length - 1)

        cmd.CommandText = "SELECT sigla, prov FROM prov WHERE sigla IN ( " & ProvConf & " ) ORDER BY sigla"
        ' Removes the old sigla parameter, then adds the values in the same order as the
        ' placeholders.
        cmd.Parameters.Clear()
        For Each siglaConf As String In ListaConf
            cmd.Parameters.AddWithValue("sigla", siglaConf)
        Next


        reg = cmd.ExecuteReader()

        Do While reg.Read()
            cboProv2.Items.Add(reg("sigla").ToString & " - " & reg("prov").ToString)
        Loop
        reg.Close()
        ' Fires CboProv2_SelectedIndexChanged, which sets SiglaRif and refreshes the seasonal,
        ' monthly and hourly displays.
        cboProv2.SelectedIndex = 0

        ' Headers, labels and MaLim are reset to the national defaults first, so an override from
        ' a previously chosen region does not carry over.
        grdUrif.Columns(0).Visible = True
        grdUlim.Columns(0).Visible = True
        grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2019/2021"
        grdUlim.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2021"
        LblLeggeRif.Text = "Trasmittanze termiche di riferimento secondo DM 26/06/15"
        LblLeggeLim.Text = "Trasmittanze termiche limite per edifici esistenti secondo DM 26/06/15"
        MaLim = 0.5

        ' Regione is compared as an exact uppercase string. LOMBARDIA hides column 0 in both
        ' grids, while EMILIA changes only the reference grid.
        If prog.clima.Regione = "LOMBARDIA" Then
            grdUrif.Columns(0).Visible = False
            grdUlim.Columns(0).Visible = False
            grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2016"
            grdUlim.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2016"
            LblLeggeRif.Text = "Trasmittanze termiche di riferimento secondo regolamenti regionali"
            LblLeggeLim.Text = "Trasmittanze termiche limite per edifici esistenti secondo regolamenti regionali"
        ElseIf prog.clima.Regione = "EMILIA" Then
            LblLeggeRif.Text = "Trasmittanze termiche di riferimento secondo regolamenti regionali"
            grdUrif.Columns(1).HeaderCell.Value = "Dal 1°gennaio 2017/2019"
        End If
        ' Called directly because lblZona.Text may not change when the new province shares the old
        ' zone, yet the tables also depend on Regione.
        LblZona_TextChanged(lblZona, EventArgs.Empty)

    End Sub

    Private Sub CboProv2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProv2.SelectedIndexChanged

        ' The reference province drives the seasonal, monthly and hourly data refreshed below.
        prog.clima.SiglaRif = cboProv2.SelectedItem.ToString.Substring(0, 2)
        ScriviDatiStag()
        ScriviMedieMese()
        ScriviProgEst()

    End Sub
    Sub CboComune_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboComune.SelectedIndexChanged

        prog.clima.IDcomune = CType(cboComune.SelectedItem, ClsCboItem).indice

        ScriviCoord()

    End Sub
    Private Sub TxtAlt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtAlt.KeyPress

        ' Digits, spaces, symbols and control keys such as Backspace pass through. A rejected key
        ' is replaced with a null character and a beep.
        If Char.IsLetter(e.KeyChar) Or Char.IsPunctuation(e.KeyChar) Then
            e.KeyChar = vbNullChar
            Beep()
        End If

    End Sub

    Private Sub TxtAlt_TextChanged(sender As Object, e As EventArgs) Handles txtAlt.TextChanged

        ' Val reads the leading number of the converted text and returns 0 for empty text, so
        ' "350" gives 350. Every keystroke recomputes all three displays.
        prog.clima.Alt = Val(VirgPunto(txtAlt.Text))
        ScriviDatiStag()
        ScriviMedieMese()
        ScriviProgEst()

    End Sub

    Private Sub LblGG_TextChanged(sender As Object, e As EventArgs) Handles lblGG.TextChanged

        ' Label TextChanged fires only when the text really changes. The limit tables below
        ' therefore refresh when the climate zone changes, and on a new province (its region).
        lblZona.Text = prog.clima.Zc

    End Sub

    Private Sub LblZona_TextChanged(sender As Object, e As EventArgs) Handles lblZona.TextChanged

        ' Urif, Ulim and Udetr are indexed (column, row). For example, Urif(1, 2) goes to grdUrif
        ' row 2, Pavimenti, column 1.
        DefUrif(prog.clima.Zc, 0)
        DefUlim(prog.clima.Zc, prog.clima.Regione, 0)
        DefUdetr(prog.clima.Zc)
        For i As Integer = 0 To 2
            For j As Integer = 0 To 1
                grdUrif.Rows(i).Cells(j).Value = Urif(j, i).ToString("0.00")
                grdUlim.Rows(i).Cells(j).Value = Ulim(j, i).ToString("0.00")
                GrdUdetr.Rows(i).Cells(j).Value = Udetr(j, i).ToString("0.00")
            Next
        Next
        lblDrisc.Text = prog.clima.Drisc.ToString

    End Sub

    Private Sub LblLatPr_TextChanged(sender As Object, e As EventArgs) Handles lblLatPr.TextChanged

        ' ScriviCoord writes these labels, so a coordinate change redraws the hourly table.
        ScriviProgEst()

    End Sub

    Private Sub LblLatGr_TextChanged(sender As Object, e As EventArgs) Handles lblLatGr.TextChanged

        ScriviProgEst()

    End Sub

    Private Sub ScriviCoord()
        With prog.clima

            ' Setting lblGG fires LblGG_TextChanged only if the value differs, which updates the
            ' zone and the limit tables.
            lblGG.Text = prog.clima.GG.ToString
            lblProv.Text = UCase(.Prov)
            lblLatGr.Text = .LatGr.ToString
            lblLatPr.Text = .LatMin.ToString
            lblLongGr.Text = .LongGr.ToString
            lblLongPr.Text = .LongMin.ToString
            ' Fires TxtAlt_TextChanged, which stores Alt again and redraws the seasonal, monthly
            ' and hourly data.
            txtAlt.Text = .Alt.ToString

        End With
    End Sub

    Private Sub ScriviDatiStag()

        With prog.clima
            lblGG.Text = .GG.ToString("0")
            lblTprog.Text = .Tprog.ToString("0.0")
            lblIms.Text = .Ims.ToString("0.0")
            ' Values above 290 are highlighted in yellow. Otherwise the normal detail colour is
            ' restored.
            If .Ims > 290 Then
                lblIms.BackColor = Color.Yellow
            Else
                lblIms.BackColor = applCol.ColDett
            End If
            lblTme.Text = .Tme.ToString("0.0")
            lblTmeR.Text = .TmeRisc.ToString("0.0")

        End With

    End Sub

    Private Sub ScriviMedieMese()

        With grdCli
            ' Month arrays start at 1 and grid rows at 0. Urel is multiplied by 100 for display,
            ' so 0.75 shows as 75. Only index 0 of Irr is shown.
            For i As Integer = 1 To 12
                .Rows(i - 1).Cells(0).Value = prog.clima.Te(i).ToString("0.0")
                .Rows(i - 1).Cells(1).Value = prog.clima.Press(i).ToString("0")
                .Rows(i - 1).Cells(2).Value = (prog.clima.Urel(i) * 100).ToString("0")
                .Rows(i - 1).Cells(3).Value = prog.clima.Irr(i, 0).ToString("0.0")
                .Rows(i - 1).Cells(4).Value = prog.clima.Vvent(i).ToString("0.0")
            Next
        End With

    End Sub

    Private Sub ScriviProgEst()

        With grdIrr
            For i As Integer = 1 To 24
                .Rows(i - 1).Cells(0).Value = prog.clima.TempOraEst(i).ToString("0.0")
            Next

            ' Only rows for hours 5 to 19 get values. Index j from 0 to 8 goes to grid columns 1
            ' to 9.
            For i As Integer = 5 To 19
                For j As Integer = 0 To 8
                    .Rows(i - 1).Cells(j + 1).Value = prog.clima.Irrg(i, j).ToString("0.0")
                Next
            Next

        End With

    End Sub

    Private Sub RbtNorma_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNorma94.CheckedChanged, rbtNorma16.CheckedChanged

        Dim rbt As RadioButton = DirectCast(sender, RadioButton)

        ' Switching fires CheckedChanged on both buttons, and only the one now checked acts. Its
        ' Tag holds the IndNorma value.
        If rbt.Checked Then

            prog.clima.IndNorma = CType(rbt.Tag, Byte)
            ScriviDatiStag()
            ScriviMedieMese()

            If prog.clima.IndNorma = 1 Then
                grpGG.Visible = True
            Else
                grpGG.Visible = False
                ' Checking rbtGGdpr can fire RbtGG_CheckedChanged, which sets IndGG from that
                ' button's Tag.
                rbtGGdpr.Checked = True
            End If
        End If

    End Sub

    Private Sub FrmClima_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' The secondary form is closed only if its default instance already exists. Testing
        ' m_FrmClimaInt avoids creating a new instance just to close it.
        If My.Forms.m_FrmClimaInt IsNot Nothing Then
            FrmClimaInt.Close()
            FrmClimaInt.Dispose()
        End If
    End Sub

    Private Sub RbtGG_CheckedChanged(sender As Object, e As EventArgs) Handles rbtGGdpr.CheckedChanged, rbtGGnorma.CheckedChanged

        Dim rbt As RadioButton = DirectCast(sender, RadioButton)

        If rbt.Checked Then

            prog.clima.IndGG = CType(rbt.Tag, Byte)
            ScriviDatiStag()

        End If

    End Sub

    Private Sub LblZona_Click(sender As Object, e As EventArgs) Handles lblZona.Click

    End Sub

    Private Sub FrmClima_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub RbtTipoProg_CheckedChanged(sender As Object, e As EventArgs) Handles RbtTipoProg1.CheckedChanged, RbtTipoProg2.CheckedChanged, RbtTipoProg3.CheckedChanged

        Dim rad As RadioButton = CType(sender, RadioButton)
        ' An unchecked sender leaves TipoProg unchanged, but the panels are still reset from the
        ' current value. Type 3 shows both PnlLimEsist and PnlLimDetr.
        If rad.Checked Then prog.TipoProg = CByte(rad.Tag)

        PnlLimDetr.Visible = False
        PnlLimEsist.Visible = False
        PnlLimNuovo.Visible = False
        Select Case prog.TipoProg
            Case 1
                PnlLimNuovo.Visible = True
            Case 2
                PnlLimEsist.Visible = True
            Case 3
                PnlLimEsist.Visible = True
                PnlLimDetr.Visible = True
        End Select
    End Sub

    Private Sub LblLeggeRif_Click(sender As Object, e As EventArgs) Handles LblLeggeRif.Click

    End Sub

    Private Sub LblIms_Click(sender As Object, e As EventArgs) Handles lblIms.Click

    End Sub

    Private Sub GrdCli_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdCli.CellContentClick

    End Sub

    Private Sub GrdUdetr_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles GrdUdetr.CellContentClick

    End Sub
End Class
