''' <summary>
''' Lets the user mark one layer of the chosen wall as wet and shows how long that layer takes to
''' dry. Each activation builds a new ClsGlaser from prog.pareti(IDpar - 1), lists the wall's layers
''' in cboStrati, resets the wet-layer index and redraws the charts, so IDpar must be set before the
''' form is shown. Picking a layer stores its 1-based number in the wall and runs CalcTempoAsciug.
''' The grid, time label and charts are then refreshed from that same ClsGlaser. GrafCond can also
''' draw a ClsGlaser passed in by a caller, and the back button hands IDpar to FrmPress.
''' </summary>
Public Class FrmAsciug
    '#####################
    'PridaVex
    'form per il calcolo del tempo di asciugatura di uno strato bagnato della parete
    '#####################
    Private bLoading As Boolean              'per inibire le procedure durante il caricamento della pagina
    ''' <summary>
    ''' Rebuilt on every activation, so a previous layer selection and its results are dropped when
    ''' the form is reactivated.
    ''' </summary>
    Private VAP As ClsGlaser
    ''' <summary>
    ''' 1-based index of the wall in prog.pareti; it is passed back to FrmPress when leaving.
    ''' </summary>
    Public IDpar As Integer
    Private Sub FrmAsciug_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'ID della parete corrente
        VAP = New ClsGlaser(prog.pareti(IDpar - 1))
        'riempimento combo strati
        With Me.cboStrati.Items
            .Clear()
            For i As Integer = 1 To VAP.Parete.materiali.Count()
                Dim mat As ClsMateriale = VAP.Parete.materiali(i - 1)
                ' Items are numbered from 1, so SelectedIndex + 1 in the combo handler gives the
                ' same layer number stored in indBagnato.
                .Add(i & " - " & mat.descr)
            Next
        End With
        'elimino le colonne, se ci sono, della matrice delle condense accumulate tranne la prima che serve comunque
        With grdCond
            ' Removes from the last column down to index 1 so shifting indices skip no column;
            ' column 0, the hidden month column, stays.
            For i As Integer = .Columns.Count To 2 Step -1
                .Columns.RemoveAt(i - 1)
            Next
        End With
        ' 0 means no wet layer yet; the time label stays hidden until the user picks one.
        VAP.Parete.indBagnato = 0
        Me.lblTempo.Visible = False
        GrafCond()
        'modulo modGraf
        GraficoUrsa(picInterf, VAP.Parete, 10, 10, 10, 20, 1, "", 0, 0, 1)
        GrafInterf(picInterf, VAP, 10, 10, 10, 20)
    End Sub

    Private Sub FrmAsciug_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Enables the combo handler only once loading ends; selection changes during construction
        ' are ignored.
        bLoading = False
    End Sub

    Sub New()
        'chiamata necessaria per il designer
        ' Aggiungi le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        bLoading = True
        'la chiamata è richiesta da Progettazione.
        InitializeComponent()
        ColFormUrsa(Me)
        MdiParent = FrmMainPan
        Me.Size = FrmMainPan.MisuraInt
        With grdCond
            .Columns.Add("Mesi", "") 'La prima colonna destinata a contenere il mese di calcolo
            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(0).Frozen = True
            .Columns(0).ReadOnly = True
            .Columns(0).Width = 60
            .Columns(0).Visible = False
            ' Twelve rows, one per month; their headers are set in the loop below.
            .Rows.Add(12)
            Dim i As Integer
            Dim nMese As Integer
            For i = 0 To 11
                ' Rows start in October: i = 0 gives month 10, i = 2 gives 12, i = 3 gives 1 and i
                ' = 11 gives 9.
                nMese = IIf(i < 3, i + 10, i - 2)
                .Rows(i).HeaderCell.Value = ZenvozoUtil.Mese(nMese)
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Draws into a new bitmap that then replaces picCond.Image; the y scale comes from MaMax and
    ''' the x scale from NrMesi.
    ''' </summary>
    Sub GrafCond(Optional VAPrel As ClsGlaser = Nothing)
        '---funzione che disegna il grafico delle condense accumulate e del tempo di asciugatura------
        ' La relazione passa il proprio ClsGlaser; la finestra disegna il suo.
        Dim VAP As ClsGlaser = If(VAPrel, Me.VAP)
        Dim bmp As Bitmap = New Bitmap(picCond.ClientSize.Width, picCond.ClientSize.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim Brush1 As Brush = New SolidBrush(BackColor)
        Dim Penna As New Pen(Color.Black, 0.3)
        Dim interf As ClsInterfaccia
        Dim dimFont As Single = 7.5
        Dim sf As StringFormat = StringFormat.GenericDefault.Clone
        Dim ft As Font = New Font("MS Sans Serif", dimFont, FontStyle.Regular)

        Dim pti As Integer
        Dim ptj As Integer
        Dim ptk As Integer
        Dim nInterf As Integer
        Dim ordinata As Integer
        Dim Colore As Integer
        Dim x2 As Single
        Dim x1 As Single
        Dim y2 As Single
        Dim y1 As Single
        Dim dx As Single
        Dim dy As Single
        Dim cMa As Double
        Dim width = 300            'larghezza effettiva del grafico in pixel  [20]
        Dim height = 150           'altezza effettiva del grafico in pixel  [20]
        Dim oLeft = 30
        Dim oTop = 30
        ordinata = oTop
        'arrotondo al decimo
        cMa = Math.Round(VAP.MaMax, 1)
        ' Steps up by tenths until cMa is at least MaMax, so no curve rises above the chart: MaMax
        ' 0.34 rounds to 0.3, then becomes 0.4.
        Do Until cMa >= VAP.MaMax
            cMa += 0.1
        Loop
        ' The scale top is never below 1.
        If cMa < 1 Then cMa = 1
        g.FillRectangle(Brush1, 0, 0, picCond.ClientSize.Width, picCond.ClientSize.Height)
        g.FillRectangle(Brushes.White, oLeft, oTop, width, height)
        g.DrawRectangle(Penna, oLeft, oTop, width, height)
        ' Five bands; grid lines at 1 to 4 fifths are labelled 1000 × fifth × cMa, so with cMa = 1
        ' they read 200, 400, 600, 800, with 1000 at the top.
        dy = height / 5
        ' NrMesi = 0 is the over-ten-years case; the axis then spans 120 months. With NrMesi = 6
        ' each month is 50 px wide.
        If VAP.NrMesi = 0 Then  'campo  11 anni
            dx = width / 120
        Else
            dx = width / VAP.NrMesi
        End If
        sf.Alignment = StringAlignment.Far
        If cMa > 0 Then
            For pti = 1 To 4
                y2 = oTop + height - dy * pti
                g.DrawLine(Pens.Blue, oLeft, y2, oLeft + width, y2)
                g.DrawString((1000 * pti * cMa / 5).ToString("0"),
            ft, Brushes.Black, oLeft, y2 - ft.Height / 2, sf)
            Next
            g.DrawString((1000 * cMa).ToString("0"), ft, Brushes.Black,
            oLeft, oTop - ft.Height / 2, sf)
            sf.Alignment = StringAlignment.Center
            Dim nrMesi = VAP.NrMesi
            If nrMesi = 0 Then nrMesi = 120     '11 anni
            'in base ai mesi  visualizzo o tutti i mesi o solo gli anni
            If nrMesi < 24 Then
                g.DrawString("Mesi", ft, Brushes.Black, oLeft, oTop + height, sf)
                For pti = 1 To nrMesi
                    x2 = oLeft + pti * dx
                    g.DrawLine(Pens.Blue, x2, oTop, x2, oTop + height)
                    g.DrawString(pti.ToString, ft, Brushes.Black, x2, oTop + height, sf)
                Next
            Else
                g.DrawString("Anni", ft, Brushes.Black, oLeft, oTop + height, sf)
                For pti = 1 To 10
                    ' Yearly marks every 12 months, drawn only when the year fits: 30 months gives
                    ' marks at years 1 and 2.
                    x2 = oLeft + 12 * dx * pti
                    If pti * 12 <= nrMesi Then
                        g.DrawLine(Pens.Blue, x2, oTop, x2, oTop + height)
                        g.DrawString(pti.ToString, ft, Brushes.Black, x2, oTop + height, sf)
                    End If
                Next
            End If
            'grafico
            sf.Alignment = StringAlignment.Near
            ' Skips the first and last interfaces, zero-based indices 1 to Count - 2.
            For nInterf = 2 To VAP.interfacce.Count - 1
                Penna.Width = 2
                interf = VAP.interfacce(nInterf - 1)
                If interf.bCond Then
                    Colore += 1
                    'calcolo il colore
                    pti = 0
                    ptj = 0
                    ptk = 0
                    ' The three low bits of Colore give red, green and blue: 1 blue, 2 green, 3
                    ' cyan, 4 red, 5 magenta, 6 yellow; from 7 on all stay 0 and the curve is
                    ' black.
                    If Colore < 7 Then
                        pti = Colore \ 4
                        ptj = (Colore - 4 * pti) \ 2
                        ptk = Colore - 4 * pti - 2 * ptj
                    End If
                    'scrivo il numero dell'interfaccia corrispondente al grafico
                    ordinata += (ft.Height() + 4)
                    x1 = oLeft
                    y1 = CInt(oTop + height - interf.Ma(0) * height / cMa)
                    Penna.Color = Color.FromArgb(pti * 255, ptj * 255, ptk * 255)

                    Brush1.Dispose()
                    Brush1 = New SolidBrush(Penna.Color)
                    ' & binds more loosely than -, so the label shows nInterf - 1, the 1-based
                    ' position in interfacce.
                    g.DrawString("Interfaccia " & nInterf - 1, ft, Brush1, oLeft + width + 61, ordinata - ft.GetHeight / 2, sf)
                    g.DrawLine(Penna, oLeft + width + 30, ordinata, oLeft + width + 60, ordinata)
                    ' Plots Ma(0) through Ma(nrMesi), so Ma needs nrMesi + 1 values; a value equal
                    ' to cMa lands on the chart top.
                    For pti = 1 To nrMesi
                        x2 = x1 + dx
                        y2 = CInt(oTop + height - interf.Ma(pti) * height / cMa)
                        g.DrawLine(Penna, x1, y1, x2, y2)
                        x1 = x2
                        y1 = y2
                    Next
                End If
            Next
            If VAP.MaMax >= MaLim Then
                'disegna la retta MAX
                Penna.Width = 2
                Penna.Color = Color.Red
                ' Red reference line at Ma = 0.5, labelled 500 to match the axis scaling of 1000 ×
                ' value; drawn only when MaMax reaches MaLim.
                y1 = CInt(oTop + height - 0.5 * height / cMa)
                g.DrawLine(Penna, oLeft, y1, oLeft + width, y1)
                Penna.Width = 2
                g.DrawString("500", ft, Brushes.Red,
                oLeft + width + 4, y1 - ft.Height / 2, sf)
            End If
        End If
        g.Flush()
        ' The old image is disposed before being replaced, so repeated redraws do not keep old
        ' bitmaps alive.
        picCond.Image?.Dispose()
        picCond.Image = bmp
        g.Flush()
        g.Dispose()
        ' Brush1 may have been replaced by a legend brush; whichever one is current is disposed
        ' here.
        Brush1.Dispose()
        Penna.Dispose()
        ft.Dispose()
    End Sub
    Private Sub CboStrati_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboStrati.SelectedIndexChanged
        If bLoading Then Exit Sub
        ' Clearing the combo on activation can leave no selection; nothing is computed then.
        If Me.cboStrati.SelectedIndex < 0 Then Exit Sub
        VAP.Parete.indBagnato = Me.cboStrati.SelectedIndex + 1
        ' The wet layer must be set before the calculation, and the grid, label and charts below
        ' read its results.
        VAP.CalcTempoAsciug()
        ScriviCond(Me.grdCond, VAP, True)
        Me.lblTempo.Visible = True
        ' Same over-ten-years case that GrafCond draws as a 120-month axis.
        If VAP.NrMesi = 0 Then  '11 anni
            lblTempo.Text = "Tempo di asciugatura maggiore di 10 anni"
            lblTempo.BackColor = Color.Red
        Else
            lblTempo.Text = "Tempo di asciugatura: " & VAP.NrMesi & " mesi"
            lblTempo.BackColor = Color.LightGreen
        End If
        GrafCond()
        'modulo modGraf
        GraficoUrsa(picInterf, VAP.Parete, 10, 10, 10, 20, 0, "", 0, 0, 1)
        GrafInterf(picInterf, VAP, 10, 10, 10, 20)
        ' The wet layer is drawn over the wall diagram only after a selection.
        GrafBagnato(picInterf, VAP.Parete, VAP.Parete.indBagnato, 10, 10, 10, 20)
    End Sub

    Private Sub CmdIndietro_Click(sender As Object, e As EventArgs) Handles cmdIndietro.Click
        Me.Hide()
        ' IDpar is set before Show so FrmPress opens on the same wall.
        FrmPress.IDpar = IDpar
        FrmPress.Show()
    End Sub
End Class
