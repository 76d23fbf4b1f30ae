' Builds a thermal and moisture report for walls as a MigraDoc document, shows it in a preview
' control, and exports it to RTF or PDF. When the form is activated, or an export button is
' pressed, it builds either the whole project (IDpar 0) or a single wall, through CreaDocProgetto
' or CreaDocParete. These fill sections with the Scrivi... writers, which read the shared prog
' object and the bSelRel switches, run ClsGlaser and ClsTempEst calculations and embed charts
' saved as JPEG files in the temp folder. Footers and margins are set first and the document is
' rendered once to learn the page count. The header that prints that count is then added and the
' document is loaded again. The navigation buttons and the page box move the preview and keep
' txtPag in step with it.
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Tables
Imports MigraDoc.Rendering
Imports MigraDoc.RtfRendering

Imports System.Drawing.Imaging
Imports System.IO
Imports System.Drawing.Drawing2D

Public Class FrmRtfRep
    ''' <summary>
    ''' Preview control created with the form; each built document is loaded into its Ddl property,
    ''' and both exports read view.Document back from it, so they output the last document loaded
    ''' here.
    ''' </summary>
    Public view As New MigraDoc.Rendering.Forms.DocumentPreview
    ''' <summary>
    ''' Page count taken from the first render in CreaDocProgetto or CreaDocParete; it is printed
    ''' into the header text and caps the page number typed in txtPag.
    ''' </summary>
    Dim pagTot As Integer
    ''' <summary>
    ''' Path of an optional picture placed above the layer table in ScriviStrati; when left empty,
    ''' no picture is added.
    ''' </summary>
    Public fFoto As String = ""
    ''' <summary>
    ''' Section switches read by ScriviParete, where a value of 1 turns a section on: index 1
    ''' layers, 2 transmittance, 3 outdoor and indoor conditions, 4 surface mould, 5 interstitial
    ''' condensation, 7 drying time, 8 inertia check. Indices 0, 6 and 9 are not read in this class.
    ''' </summary>
    Public bSelRel(9) As Byte
    ''' <summary>
    ''' Selects what is built: 0 means the whole project, and any other value n is the 1-based
    ''' position of a wall, read as prog.pareti(n - 1).
    ''' </summary>
    Public IDpar As Integer
    ''' <summary>
    ''' RGB colours used by DefinisciStili for normal and footer text and by DefinisciPieDiPagina
    ''' for the bullet separators; every built document also sets UseCmykColor.
    ''' </summary>
    Dim URSARelBlu As Color = Color.FromRgb(35, 47, 97)
    Dim URSARelRosso As Color = Color.FromRgb(234, 71, 64)

    ''' <summary>
    ''' Makes the form an MDI child of FrmMainPan, sizes it to FrmMainPan.MisuraInt and places the
    ''' preview in PnlView. Anchoring on all four sides lets the preview grow and shrink with the
    ''' panel. No document is built here; that happens on activation.
    ''' </summary>
    Sub New()
        InitializeComponent()

        MdiParent = FrmMainPan

        Me.Size = FrmMainPan.MisuraInt
        view.Height = PnlView.Height
        view.Width = PnlView.Width
        view.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        PnlView.Controls.Add(view)

    End Sub
    ''' <summary>
    ''' Writes the project title as a Heading1, then a two-column table of client data from
    ''' prog.anagr, with bold labels in the 5 cm column and values in the 11 cm column.
    ''' </summary>
    Private Sub ScriviAnagr(ByRef sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph("Progetto: " & prog.descr, "Heading1")
        sec.AddParagraph("")

        Dim tab As Table = sec.AddTable
        tab.AddColumn("5cm")
        tab.AddColumn("11cm")
        tab.Columns(0).Format.Font.Bold = True

        With prog.anagr
            Dim riga As Row = tab.AddRow()
            riga(0).AddParagraph("Committente")
            riga(1).AddParagraph(.committente)

            riga = tab.AddRow
            riga(0).AddParagraph("Indirizzo")
            riga(1).AddParagraph(.indirizzo)

            riga = tab.AddRow
            riga(0).AddParagraph("Telefono")
            riga(1).AddParagraph(.telefono)

            riga = tab.AddRow
            riga(0).AddParagraph("E-mail")
            riga(1).AddParagraph(.email)

            riga = tab.AddRow
            riga(0).AddParagraph("Calcolo eseguito da")
            riga(1).AddParagraph(.esecutore)

            riga = tab.AddRow
            ' The comment cell can wrap over several lines, so this row is top-aligned to keep its
            ' label level with the first line of text.
            riga.VerticalAlignment = VerticalAlignment.Top
            riga(0).AddParagraph("Commento")
            riga(1).AddParagraph(.commento)
        End With


        sec.AddParagraph("")
    End Sub
    ''' <summary>
    ''' Adds the location line as a Heading3, with empty paragraphs above and below it as spacing.
    ''' </summary>
    Private Sub ScriviLoc(ByRef sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph("")
        sec.AddParagraph("Località: " & prog.clima.Comune & " (" & prog.clima.Sigla & ")", "Heading3")
        sec.AddParagraph("")
    End Sub
    ''' <summary>
    ''' Builds the summary table of all walls in prog.pareti, one numbered row per wall with U,
    ''' periodic transmittance and two check icons. The columns are number, description, two 3 cm
    ''' value columns and two pairs of narrow and wide columns. The icon sits in the wide column of
    ''' each pair, and the narrow one stays empty.
    ''' </summary>
    Private Sub ScriviTabPareti(ByRef sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph("")


        Dim tab As Table = sec.AddTable
        tab.Borders.Width = 1
        tab.AddColumn("1cm")
        tab.AddColumn("5cm")
        For i = 1 To 2
            tab.AddColumn("3cm")
        Next
        For i = 1 To 2
            tab.AddColumn("0.9cm")
            tab.AddColumn("1.6cm")

        Next
        tab.Columns(2).Format.Alignment = ParagraphAlignment.Right
        tab.Columns(3).Format.Alignment = ParagraphAlignment.Right

        ' The inner borders of the pairs 4-5 and 6-7 are set to zero, and the header merges each
        ' pair with MergeRight = 1, so each pair reads as a single cell.
        tab.Columns(4).Borders.Right.Width = 0
        tab.Columns(5).Borders.Left.Width = 0

        tab.Columns(6).Borders.Right.Width = 0
        tab.Columns(7).Borders.Left.Width = 0

        Dim riga As Row = tab.AddRow
        riga.Shading.Color = Colors.LightGray
        riga.Format.Alignment = ParagraphAlignment.Left
        riga.VerticalAlignment = VerticalAlignment.Center

        riga(1).AddParagraph("Descrizione")
        riga(2).AddParagraph("Trasmittanza stazionaria [W/m²K]")
        riga(3).AddParagraph("Trasmittanza periodica [W/m²K]")
        riga(4).MergeRight = 1
        riga(4).AddParagraph("Rischio muffa superficiale")
        riga(6).MergeRight = 1
        riga(6).AddParagraph("Rischio condensa interstiziale")


        ' Running number shown in column 0, starting at 1; CreaDocProgetto numbers the "Struttura
        ' n" headings in the same order, so each summary row matches its wall section.
        Dim iw As Integer = 0
        For Each parete As ClsParetePan In prog.pareti
            iw = iw + 1
            riga = tab.AddRow
            riga.VerticalAlignment = VerticalAlignment.Center

            riga(0).AddParagraph(iw.ToString)

            With parete
                riga(1).AddParagraph(.descr)

                riga(2).AddParagraph(.U.ToString("0.000"))
                riga(3).AddParagraph(.Yie.ToString("0.000"))


                ' Mould icon: a BmuffaSup of 0 gets the passed icon, and any other value gets the
                ' failed one.
                If .BmuffaSup = 0 Then
                    riga(5).AddImage(percorsoAppl & "\Resources\verif.jpg")
                Else
                    riga(5).AddImage(percorsoAppl & "\Resources\Nverif.jpg")
                End If

                ' When BsupI is 0 and BsupE is 1, the condensation column shows the break icon
                ' whatever bCond holds. Otherwise bCond values 0, 1 and 2 pick the passed, warning
                ' and failed icons, and any other bCond leaves the cell empty.
                If .BsupI = 0 And .BsupE = 1 Then
                    riga(7).AddImage(percorsoAppl & "\Resources\break.jpg")
                Else
                    Select Case .bCond
                        Case 0
                            riga(7).AddImage(percorsoAppl & "\Resources\verif.jpg")
                        Case 1
                            riga(7).AddImage(percorsoAppl & "\Resources\TriangoloEscl.jpg")
                        Case 2
                            riga(7).AddImage(percorsoAppl & "\Resources\Nverif.jpg")
                    End Select
                End If


            End With
        Next


    End Sub
    ''' <summary>
    ''' Builds the whole-project report: styles, then a first section with client data, location and
    ''' the wall summary, then one section per wall. bRtf is passed on to the header and footer
    ''' builders, where 1 selects the larger logo sizes used for RTF export.
    ''' </summary>
    Private Sub CreaDocProgetto(ByVal bRtf As Byte)
        Dim doc As Document = New Document
        doc.UseCmykColor = True

        DefinisciStili(doc)

        Dim sec As MigraDoc.DocumentObjectModel.Section = doc.AddSection()

        ScriviAnagr(sec)
        ScriviLoc(sec)

        ScriviTabPareti(sec)

        ' i starts at 0 and is incremented before use, so the first wall gets index 1.
        ' ScriviParete treats index 0 as the single-wall case, and the index is also part of the
        ' temp chart file names, so each wall's images are kept apart.
        Dim i As Integer
        For Each par As ClsParetePan In prog.pareti
            i = i + 1
            sec = doc.AddSection()
            ScriviParete(sec, par, i)
        Next

        ' Footers and margins are added before the first render, so the page count reflects the
        ' margins of the final layout.
        DefinisciPieDiPagina(doc, bRtf)

        ' This first render only counts pages: LastPage moves to the end, and view.Page then gives
        ' the total. The header prints that total as plain text, so it can only be built
        ' afterwards. The document is then serialized and loaded a second time with the header
        ' included.
        view.Ddl = MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc)
        view.LastPage()
        pagTot = view.Page
        DefinisciIntestazione(doc, bRtf)
        view.Ddl = MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc)

        ' After the reload the view is set to best fit and moved to the first page, and the page
        ' label and page box are refreshed to match.
        view.Zoom = MigraDoc.Rendering.Forms.Zoom.BestFit

        lblPagTot.Text = "/ " & pagTot
        view.FirstPage()
        txtPag.Text = view.Page.ToString
    End Sub
    ''' <summary>
    ''' Same two-pass build as CreaDocProgetto but for a single wall, without client data or
    ''' summary. Index 0 makes ScriviParete print the heading without a number and gives the temp
    ''' images the suffix 0.
    ''' </summary>
    Private Sub CreaDocParete(ByRef parete As ClsParetePan, ByVal bRtf As Byte)

        Dim doc As Document = New Document
        doc.UseCmykColor = True

        DefinisciStili(doc)

        Dim sec As MigraDoc.DocumentObjectModel.Section = doc.AddSection()

        ScriviParete(sec, parete, 0)

        DefinisciPieDiPagina(doc, bRtf)

        view.Ddl = MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc)
        view.LastPage()
        pagTot = view.Page
        DefinisciIntestazione(doc, bRtf)
        view.Ddl = MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc)

        view.Zoom = MigraDoc.Rendering.Forms.Zoom.BestFit

        lblPagTot.Text = "/ " & pagTot
        view.FirstPage()
        txtPag.Text = view.Page.ToString
    End Sub
    ''' <summary>
    ''' Writes one wall's heading, then each section whose bSelRel switch is 1, in a fixed order.
    ''' Three sections also need a wall condition: interstitial condensation needs BsupE above 0,
    ''' drying needs indBagnato above 0, and the inertia check needs BsupE equal to 4. Each of those
    ''' sections creates its own calculation object, so the ClsGlaser run for condensation is not
    ''' reused for drying.
    ''' </summary>
    Private Sub ScriviParete(ByRef sec As MigraDoc.DocumentObjectModel.Section, ByRef parete As ClsParetePan, _
                             ByVal ind As Integer)
        If ind > 0 Then
            sec.AddParagraph("Struttura " & ind & ": " & parete.descr, "Heading1")
        Else
            sec.AddParagraph("Struttura: " & parete.descr, "Heading1")
        End If

        If bSelRel(1) = 1 Then
            sec.AddParagraph("")

            ScriviStrati(sec, parete, ind)
        End If

        If bSelRel(2) = 1 Then
            sec.AddParagraph()
            ScriviTrasm(sec, parete)
        End If

        If bSelRel(3) = 1 Then
            sec.AddParagraph()
            ScriviCondIntEst(sec, parete)
        End If

        If bSelRel(4) = 1 Then
            sec.AddParagraph()
            ScriviCondSup(sec, parete)
        End If

        If bSelRel(5) = 1 And parete.BsupE > 0 Then
            sec.AddParagraph()
            ' CalcCond runs on this ClsGlaser before ScriviCondInt reads its interfaces and
            ' totals.
            Dim VAP As New ClsGlaser(parete)
            VAP.CalcCond()
            ScriviCondInt(sec, VAP, ind)
        End If

        If bSelRel(7) = 1 AndAlso parete.indBagnato > 0 Then
            sec.AddParagraph()
            Dim VAP As New ClsGlaser(parete)
            ' CalcTempoAsciug runs on a fresh ClsGlaser before ScriviAsciug reads NrMesi and the
            ' interface values.
            VAP.CalcTempoAsciug()
            ScriviAsciug(sec, VAP, ind)
        End If

        If bSelRel(8) = 1 And parete.BsupE = 4 Then
            sec.AddParagraph()
            Dim te As New ClsTempEst(parete)
            ScriviTempest(sec, te, ind)
        End If
    End Sub
    ''' <summary>
    ''' Builds the monthly condensation table, split into tables of at most four condensing
    ''' interfaces each. Only interfaces whose bCond is set are counted, and item 0 of
    ''' VAP.interfacce is never counted. After a first month column, each interface takes two
    ''' columns: produced and accumulated condensate. With bAsciug set to 1, yearly rows are
    ''' appended for the drying report.
    ''' </summary>
    Private Sub ScriviTabCond(ByRef sezione As Section, ByRef VAP As ClsGlaser, ByVal bAsciug As Byte)

        Dim numInterf As Integer = 0
        For i = 1 To VAP.interfacce.Count - 1
            If VAP.interfacce.Item(i).bCond Then numInterf = numInterf + 1
        Next

        ' Ceiling of numInterf / 4, built from CInt (which rounds halves to even) plus a
        ' correction. 5 interfaces: CInt(1.25) = 1, and 4 < 5 raises it to 2 tables. 6: CInt(1.5)
        ' = 2, no correction. 10: CInt(2.5) = 2, and 8 < 10 raises it to 3. With no condensing
        ' interface no table is written.
        Dim numTabelle As Integer = CInt(numInterf / 4)
        If numTabelle * 4 < numInterf Then numTabelle = numTabelle + 1

        Dim indInterf As Integer = 0

        For j = 1 To numTabelle

            Dim tab As Table = sezione.AddTable
            tab.Borders.Width = 1
            tab.AddColumn("2.4cm")
            Dim numInterfTab As Integer
            ' Every table but the last holds four interfaces, and the last holds the rest: 10
            ' interfaces give 4, 4 and 2.
            If j < numTabelle Then
                numInterfTab = 4
            Else
                numInterfTab = numInterf - 4 * (numTabelle - 1)
            End If

            For i = 1 To numInterfTab
                tab.AddColumn("1.9cm")
                tab.AddColumn("2cm")
            Next
            For Each col As Column In tab.Columns
                col.Format.Alignment = ParagraphAlignment.Center
            Next
            tab.Columns(0).Format.Alignment = ParagraphAlignment.Left

            Dim riga As Row = tab.AddRow
            riga.Format.Alignment = ParagraphAlignment.Center

            riga.Shading.Color = Colors.LightGray

            ' indInterf carries over from one table to the next: the header loop moves it forward
            ' from the last interface shown, skipping non-condensing ones. ii keeps where this
            ' table's range starts, so the month rows below can walk the same range again.
            Dim cont As Integer = 0
            Dim ii As Integer = indInterf + 1

            Dim cella As Cell

            Do While cont < numInterfTab
                indInterf = indInterf + 1
                If VAP.interfacce.Item(indInterf).bCond Then
                    cont = cont + 1

                    ' The k-th interface of this table goes to columns 2k-1 and 2k, merged in the
                    ' header; for example, the third interface shown sits in columns 5 and 6.
                    cella = riga.Cells(2 * cont - 1)
                    cella.MergeRight = 1
                    cella.AddParagraph("Interfaccia " & indInterf)
                End If
            Loop

            riga = tab.AddRow

            riga.Format.Alignment = ParagraphAlignment.Left
            riga.Shading.Color = Colors.LightGray

            cella = riga.Cells(0)
            cella.AddParagraph("Mese")

            For i = 1 To numInterfTab
                cella = riga.Cells(2 * i - 1)
                cella.AddParagraph("Condensa prodotta nel mese [g/m²]")
                cella = riga.Cells(2 * i)
                cella.AddParagraph("Condensa accumulata [g/m²]")
            Next

            For m = 1 To 12
                riga = tab.AddRow
                cella = riga(0)
                cella.Shading.Color = Colors.LightGray
                ' Rows run over positions m 1 to 12, while the label is shifted to month index 10,
                ' 11, 12 and then 1 to 9: m = 1 shows Mese(10), and m = 4 shows Mese(1). Gc and Ma
                ' are read by position m, not by month index.
                Dim indMese As Integer = IIf(m <= 3, m + 9, m - 3)
                cella.AddParagraph(Mese(indMese))
                cont = 0
                For i1 = ii To indInterf
                    If VAP.interfacce.Item(i1).bCond Then
                        cont = cont + 1
                        cella = riga.Cells(2 * cont - 1)
                        cella.Format.Alignment = ParagraphAlignment.Right
                        ' Values are printed multiplied by 1000 with one decimal: 0.0004 shows as
                        ' 0.4. Positive produced condensate is shaded yellow, negative cyan, and
                        ' zero is left unshaded.
                        If VAP.interfacce(i1).Gc(m) <> 0 Then
                            If VAP.interfacce(i1).Gc(m) > 0 Then
                                cella.Shading.Color = Colors.LightYellow
                            Else
                                cella.Shading.Color = Colors.LightCyan
                            End If
                        End If
                        cella.AddParagraph((1000 * VAP.interfacce.Item(i1).Gc(m)).ToString("0.0"))
                        cella = riga.Cells(2 * cont)
                        ' Accumulated condensate above 0.5 (printed as 500.0) is shaded red, and
                        ' any smaller positive amount yellow.
                        If VAP.interfacce.Item(i1).Ma(m) > 0.5 Then
                            cella.Shading.Color = Colors.Red
                        ElseIf VAP.interfacce.Item(i1).Ma(m) > 0 Then
                            cella.Shading.Color = Colors.LightYellow
                        End If
                        cella.AddParagraph((1000 * VAP.interfacce.Item(i1).Ma(m)).ToString("0.0"))
                        ' In row 12 any remaining accumulation turns red, overriding the yellow,
                        ' because position 12 is the last row of the year.
                        If m = 12 AndAlso VAP.interfacce.Item(i1).Ma(12) > 0 Then cella.Shading.Color = Colors.Red
                    End If
                Next
            Next

            ' The drying rows read the same arrays at positions 24, 36 and so on (m * 12), so the
            ' arrays must reach position nanni * 12. With NrMesi 0 they go up to position 120.
            ' With NrMesi under 24 the loop from 2 does not run and no extra row appears.
            If bAsciug = 1 Then
                Dim nanni As Integer
                If VAP.NrMesi = 0 Then
                    nanni = 10
                Else
                    ' Whole years, as on the screen (modPan.ScriviCond): with 40 months the rows
                    ' for years 2 and 3 read GC(24) and GC(36), the last month of each year.
                    nanni = VAP.NrMesi \ 12
                End If
                For m = 2 To nanni
                    riga = tab.AddRow
                    cella = riga(0)
                    cella.Shading.Color = Colors.LightGray
                    cella.AddParagraph("settembre " & m)
                    cont = 0
                    For i1 = ii To indInterf
                        If VAP.interfacce.Item(i1).bCond Then
                            cont = cont + 1
                            cella = riga.Cells(2 * cont - 1)
                            cella.Format.Alignment = ParagraphAlignment.Right
                            If VAP.interfacce(i1).Gc(m * 12) <> 0 Then
                                If VAP.interfacce(i1).Gc(m * 12) > 0 Then
                                    cella.Shading.Color = Colors.LightYellow
                                Else
                                    cella.Shading.Color = Colors.LightCyan
                                End If
                            End If
                            cella.AddParagraph((1000 * VAP.interfacce(i1).Gc(m * 12)).ToString("0.0"))
                            cella = riga.Cells(2 * cont)
                            If VAP.interfacce.Item(i1).Ma(m * 12) > 0.5 Then
                                cella.Shading.Color = Colors.Red
                            ElseIf VAP.interfacce.Item(i1).Ma(m * 12) > 0 Then
                                cella.Shading.Color = Colors.LightYellow
                            End If
                            cella.AddParagraph((1000 * VAP.interfacce.Item(i1).Ma(m * 12)).ToString("0.0"))
                        End If
                    Next
                Next
            End If

            ' Empty paragraph that separates consecutive tables.
            sezione.AddParagraph()
        Next
    End Sub
    ''' <summary>
    ''' Writes the interstitial condensation section: one pressure chart for each month flagged in
    ''' VAP.Parete.bGrafMese. When the wall's bCond is 1 or more, it adds the accumulation chart,
    ''' the ScriviTabCond table, the condensate chart and a verdict; otherwise only a green pass
    ''' box.
    ''' </summary>
    Private Sub ScriviCondInt(ByRef sezione As Section, ByRef VAP As ClsGlaser, _
                              ByVal ind As Integer)


        sezione.AddParagraph("Verifica della condensa interstiziale", "Heading2")
        sezione.AddParagraph()

        Dim para As MigraDoc.DocumentObjectModel.Paragraph
        ' Charts are written as JPEG files in the temp folder and referenced by path in the
        ' document, so the files must still exist when the preview or an export renders. Each
        ' build writes them again.
        Dim percorsotemp As String = My.Computer.FileSystem.SpecialDirectories.Temp

        ' Months are taken in the order 10 to 12 and then 1 to 9, matching the table order. The
        ' file name joins month and wall index, for example press11-2.jpg for month 11 of wall 2.
        For m = 10 To 12
            If VAP.Parete.bGrafMese(m) = 1 Then
                GrafGlaser(m, Nothing, VAP, percorsotemp & "\press" & m & "-" & ind & ".jpg", 500, 250)

                para = sezione.AddParagraph(UCase(Mese(m)))
                para.AddLineBreak()
                para.AddImage(percorsotemp & "\press" & m & "-" & ind & ".jpg")
                para.Format.Alignment = ParagraphAlignment.Center
                para.Format.Font.Bold = True
                sezione.AddParagraph()
            End If
        Next

        For m = 1 To 9
            If VAP.Parete.bGrafMese(m) = 1 Then
                GrafGlaser(m, Nothing, VAP, percorsotemp & "\press" & m & "-" & ind & ".jpg", 500, 250)

                para = sezione.AddParagraph(UCase(Mese(m)))
                para.AddLineBreak()
                para.AddImage(percorsotemp & "\press" & m & "-" & ind & ".jpg")
                para.Format.Alignment = ParagraphAlignment.Center
                para.Format.Font.Bold = True
                sezione.AddParagraph()
            End If
        Next


        If VAP.Parete.bCond >= 1 Then

            'ESEGUE IL GRAFICO DEL PROFILO DI SOVRASSATURAZIONE
            sezione.AddParagraph("Condensa accumulata", "Heading3")
            sezione.AddParagraph()
            ' picInterf serves as a drawing surface: GraficoUrsa and GrafInterf both draw on it,
            ' and the file saved is whatever it holds after both calls, so their order decides the
            ' image content.
            GraficoUrsa(picInterf, VAP.Parete, 10, 10, 10, 20, 1, "", 0, 0, 1)
            GrafInterf(picInterf, VAP, 10, 10, 10, 20)
            SalvaImmagine(picInterf.Image, percorsotemp & "\interfacce" & ind & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

            para = sezione.AddParagraph
            para.Format.Alignment = ParagraphAlignment.Center
            para.AddImage(percorsotemp & "\interfacce" & ind & ".jpg")
            sezione.AddParagraph()


            ScriviTabCond(sezione, VAP, 0)

            sezione.AddParagraph()
            GraficoCond(Nothing, VAP, percorsotemp & "\cond" & ind & ".jpg", 500, 250)
            para = sezione.AddParagraph
            para.Format.Alignment = ParagraphAlignment.Center
            para.AddImage(percorsotemp & "\cond" & ind & ".jpg")
            sezione.AddParagraph()

            para = sezione.AddParagraph
            para.Format.Alignment = ParagraphAlignment.Center
            para.Format.Font.Bold = True

            ' There are three outcomes: MaAnno False gives a red failure box; otherwise a MaMax
            ' below MaLim passes; otherwise a red failure box.
            If VAP.MaAnno = False Then
                para.Format.Shading.Color = Colors.Red
                para.Format.Font.Color = Colors.White
                para.AddText("Condensa non rievaporata nel corso dell'anno." & vbNewLine _
                            & "Verifica non superata.")
            ElseIf VAP.MaMax < MaLim Then
                para.AddText("Condensa presente ma entro i limiti." & vbNewLine _
                            & "Verifica superata (secondo FAQ ministeriale 3.11 di dicembre 2018).")
            Else
                para.Format.Shading.Color = Colors.Red
                para.Format.Font.Color = Colors.White
                para.AddText("Condensa superiore al limite." & vbNewLine _
                            & "Verifica non superata.")
            End If
        Else
            sezione.AddParagraph()
            para = sezione.AddParagraph
            para.Format.Alignment = ParagraphAlignment.Center
            para.Format.Shading.Color = Colors.Green
            para.Format.Font.Color = Colors.White
            para.Format.Font.Bold = True

            para.AddText("Verifica superata")
        End If

    End Sub
    ''' <summary>
    ''' Writes the drying-time section for the wet layer: which layer is wet, a wall chart with the
    ''' interfaces and the wet layer marked, the condensation table with yearly rows, the drying
    ''' chart and a verdict based on NrMesi.
    ''' </summary>
    Private Sub ScriviAsciug(ByRef sezione As Section, ByRef VAP As ClsGlaser, ByVal ind As Integer)

        Dim percorsotemp As String = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim para As MigraDoc.DocumentObjectModel.Paragraph
        'VERIFICA ASCIUGAMENTO SE RICHIESTO
        If VAP.Parete.indBagnato > 0 Then

            sezione.AddParagraph("Tempo di asciugatura", "Heading2")
            sezione.AddParagraph()

            sezione.AddParagraph("Strato bagnato:")
            ' indBagnato is a 1-based layer number, so the layer is read at indBagnato - 1: a
            ' value of 3 shows "3 - " followed by the description of materiali(2).
            sezione.AddParagraph(VAP.Parete.indBagnato & " - " & VAP.Parete.materiali(VAP.Parete.indBagnato - 1).descr)
            sezione.AddParagraph()


            ' Same drawing order on picInterf as in ScriviCondInt, with GrafBagnato added last
            ' before the image is saved; ind in the file name keeps walls apart.
            GraficoUrsa(picInterf, VAP.Parete, 10, 10, 10, 20, 0, "", 0, 0, 1)
            GrafInterf(picInterf, VAP, 10, 10, 10, 20)
            GrafBagnato(picInterf, VAP.Parete, VAP.Parete.indBagnato, 10, 10, 10, 20)
            SalvaImmagine(picInterf.Image, percorsotemp & "\interfAsciug" & ind & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)

            sezione.AddImage(percorsotemp & "\interfAsciug" & ind & ".jpg")
            sezione.AddParagraph()

            ' GrafCond draws this report's VAP and must run before picCond.Image is saved.
            FrmAsciug.GrafCond(VAP)
            ' Passing 1 appends the yearly rows; the picCond image is saved after the table is
            ' built, but its content comes from the GrafCond call above.
            ScriviTabCond(sezione, VAP, 1)
            SalvaImmagine(FrmAsciug.picCond.Image, percorsotemp & "\asciug" & ind & ".jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
            para = sezione.AddParagraph()
            para.Format.Alignment = ParagraphAlignment.Center
            para.AddImage(percorsotemp & "\asciug" & ind & ".jpg")
            sezione.AddParagraph()

            para = sezione.AddParagraph()
            para.Format.Alignment = ParagraphAlignment.Center
            para.Format.Font.Bold = True
            para.Format.Font.Color = Colors.White
            ' NrMesi 0 is the case the table fills with ten years of rows, and here it is reported
            ' as a drying time above 10 years. Any other value is printed as months, so 40 gives
            ' "40 mesi".
            If VAP.NrMesi = 0 Then
                para.Format.Shading.Color = Colors.Red
                para.AddText("Tempo di asciugatura maggiore di 10 anni")
            Else
                para.Format.Shading.Color = Colors.Green
                para.AddText("Tempo di asciugatura: " & VAP.NrMesi & " mesi")
            End If



        End If
    End Sub
    ''' <summary>
    ''' Writes a table of monthly outdoor and indoor temperature, pressure and relative humidity
    ''' from par.CondSup, with twelve rows in month order 10 to 12 and then 1 to 9. Unlike
    ''' ScriviTabCond, these arrays are indexed by month index, not by row position.
    ''' </summary>
    Private Sub ScriviCondIntEst(ByRef sezione As Section, ByRef par As ClsParetePan)

        sezione.AddParagraph("Condizioni esterne e interne", "Heading2")

        Dim tab As Table = sezione.AddTable
        tab.Borders.Width = 1
        tab.AddColumn("2cm")
        For i = 1 To 6
            tab.AddColumn("2.5cm")
        Next

        tab.Columns(0).Shading.Color = Colors.LightGray

        Dim riga As Row = tab.AddRow
        riga.Shading.Color = Colors.LightGray
        riga.VerticalAlignment = VerticalAlignment.Center
        riga(0).AddParagraph("Mese")
        riga(1).AddParagraph("Temperatura esterna [°C]")
        riga(2).AddParagraph("Pressione esterna [Pa]")
        riga(3).AddParagraph("Umidità relativa esterna [%]")
        riga(4).AddParagraph("Temperatura interna [°C]")
        riga(5).AddParagraph("Pressione interna [Pa]")
        riga(6).AddParagraph("Umidità relativa interna [%]")

        For m = 1 To 3
            riga = tab.AddRow
            Dim cella As Cell = riga(0)
            cella.Shading.Color = Colors.LightGray
            cella.AddParagraph(Mese(m + 9))

            cella = riga(1)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Te(m + 9).ToString("0.0"))

            cella = riga(2)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Pe(m + 9).ToString("0"))

            cella = riga(3)
            cella.Format.Alignment = ParagraphAlignment.Right
            ' Humidity is stored as a fraction and printed as a percentage: 0.8 prints as 80.0.
            cella.AddParagraph((100 * par.CondSup.URe(m + 9)).ToString("0.0"))

            cella = riga(4)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Ti(m + 9).ToString("0.0"))

            cella = riga(5)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Pi(m + 9).ToString("0"))

            cella = riga(6)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph((100 * par.CondSup.URi(m + 9)).ToString("0.0"))
        Next

        For m = 4 To 12
            riga = tab.AddRow
            Dim cella As Cell = riga(0)
            cella.Shading.Color = Colors.LightGray
            cella.AddParagraph(Mese(m - 3))

            cella = riga(1)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Te(m - 3).ToString("0.0"))

            cella = riga(2)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Pe(m - 3).ToString("0"))

            cella = riga(3)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph((100 * par.CondSup.URe(m - 3)).ToString("0.0"))

            cella = riga(4)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Ti(m - 3).ToString("0.0"))

            cella = riga(5)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph(par.CondSup.Pi(m - 3).ToString("0"))

            cella = riga(6)
            cella.Format.Alignment = ParagraphAlignment.Right
            cella.AddParagraph((100 * par.CondSup.URi(m - 3)).ToString("0.0"))

        Next
        sezione.AddParagraph()

    End Sub
    ''' <summary>
    ''' Writes the surface mould section: a monthly table of minimum surface temperature and
    ''' temperature factor for two criteria (the 100 and 80 series), a summary with the critical
    ''' months and minimum resistances, and a verdict.
    ''' </summary>
    Private Sub ScriviCondSup(ByRef sezione As Section, ByRef par As ClsParetePan)

        sezione.AddParagraph("Verifica del rischio di formazione di muffe superficiali", "Heading2")
        sezione.AddParagraph()

        sezione.AddParagraph("Fattore di temperatura", "Heading3")

        Dim tab As Table = sezione.AddTable
        tab.Borders.Width = 1
        tab.AddColumn("2cm")
        For i = 1 To 4
            tab.AddColumn("2.5cm")
        Next

        Dim riga As Row = tab.AddRow
        riga.Shading.Color = Colors.LightGray
        riga.Format.Alignment = ParagraphAlignment.Center
        riga(1).MergeRight = 1
        riga(1).AddParagraph("Rischio condensa")
        riga(3).MergeRight = 1
        riga(3).AddParagraph("Rischio formazione muffe")

        riga = tab.AddRow
        riga.Shading.Color = Colors.LightGray
        riga.VerticalAlignment = VerticalAlignment.Center
        riga(0).AddParagraph("Mese")
        riga(1).AddParagraph("Temperatura minima superficiale [°C]")
        riga(2).AddParagraph("Fattore di temperatura")
        riga(3).AddParagraph("Temperatura minima superficiale [°C]")
        riga(4).AddParagraph("Fattore di temperatura")

        ' Only months whose prog.clima.risc is above 0 get a row, and only month indices 10 to 12
        ' and 1 to 4 are ever considered, so indices 5 to 9 never appear whatever risc holds.
        For m = 1 To 3
            If prog.clima.risc(m + 9) > 0 Then
                riga = tab.AddRow
                riga(0).Shading.Color = Colors.LightGray

                ' The critical month of each criterion (IndMese100, IndMese80) is shaded yellow in
                ' that criterion's own pair of columns.
                If m + 9 = par.CondSup.IndMese100 Then
                    riga(1).Shading.Color = Colors.LightYellow
                    riga(2).Shading.Color = Colors.LightYellow
                End If

                If m + 9 = par.CondSup.IndMese80 Then
                    riga(3).Shading.Color = Colors.LightYellow
                    riga(4).Shading.Color = Colors.LightYellow
                End If

                riga(0).AddParagraph(Mese(m + 9))

                riga(1).Format.Alignment = ParagraphAlignment.Right
                riga(1).AddParagraph(par.CondSup.TsupMin100(m + 9).ToString("0.0"))

                riga(2).Format.Alignment = ParagraphAlignment.Right
                riga(2).AddParagraph(par.CondSup.FattTemp100(m + 9).ToString("0.000"))

                riga(3).Format.Alignment = ParagraphAlignment.Right
                riga(3).AddParagraph(par.CondSup.TsupMin80(m + 9).ToString("0.0"))

                riga(4).Format.Alignment = ParagraphAlignment.Right
                riga(4).AddParagraph(par.CondSup.FattTemp80(m + 9).ToString("0.000"))
            End If
        Next

        For m = 4 To 7
            If prog.clima.risc(m - 3) > 0 Then
                riga = tab.AddRow
                riga(0).Shading.Color = Colors.LightGray

                If m - 3 = par.CondSup.IndMese100 Then
                    riga(1).Shading.Color = Colors.LightYellow
                    riga(2).Shading.Color = Colors.LightYellow
                End If
                If m - 3 = par.CondSup.IndMese80 Then
                    riga(3).Shading.Color = Colors.LightYellow
                    riga(4).Shading.Color = Colors.LightYellow
                End If

                riga(0).AddParagraph(Mese(m - 3))

                riga(1).Format.Alignment = ParagraphAlignment.Right
                riga(1).AddParagraph(par.CondSup.TsupMin100(m - 3).ToString("0.0"))

                riga(2).Format.Alignment = ParagraphAlignment.Right
                riga(2).AddParagraph(par.CondSup.FattTemp100(m - 3).ToString("0.000"))

                riga(3).Format.Alignment = ParagraphAlignment.Right
                riga(3).AddParagraph(par.CondSup.TsupMin80(m - 3).ToString("0.0"))

                riga(4).Format.Alignment = ParagraphAlignment.Right
                riga(4).AddParagraph(par.CondSup.FattTemp80(m - 3).ToString("0.000"))
            End If
        Next

        sezione.AddParagraph()
        tab = sezione.AddTable
        tab.Format.Alignment = ParagraphAlignment.Center
        tab.AddColumn("4.5cm")
        tab.AddColumn("3.75cm")
        tab.AddColumn("3.75cm")
        tab.Columns(0).Format.Alignment = ParagraphAlignment.Left

        riga = tab.AddRow
        riga.Format.Font.Bold = True
        riga(1).AddParagraph("Rischio condensa")
        riga(2).AddParagraph("Rischio formazione muffe")

        riga = tab.AddRow
        riga.Format.Font.Bold = True
        riga(0).AddParagraph("Mese critico")
        ' A critical month index of 0 or below leaves its cell empty; a minimum resistance of 0 or
        ' below is printed as "---".
        If par.CondSup.IndMese100 > 0 Then
            riga(1).AddParagraph(Mese(par.CondSup.IndMese100))
        End If
        If par.CondSup.IndMese80 > 0 Then
            riga(2).AddParagraph(Mese(par.CondSup.IndMese80))
        End If

        riga = tab.AddRow
        riga.Format.Font.Bold = True
        riga(0).AddParagraph("Fattore di temperatura")
        riga(1).AddParagraph(par.CondSup.FrsiMax100.ToString("0.000"))
        riga(2).AddParagraph(par.CondSup.FrsiMax80.ToString("0.000"))

        riga = tab.AddRow
        riga.VerticalAlignment = VerticalAlignment.Center
        riga.Format.Font.Bold = True
        riga(0).AddParagraph("Resistenza minima accettabile")
        If par.CondSup.ResMin100 > 0 Then
            riga(1).AddParagraph(par.CondSup.ResMin100.ToString("0.00") & " m²K/W")
        Else
            riga(1).AddParagraph("---")
        End If
        If par.CondSup.ResMin80 > 0 Then
            riga(2).AddParagraph(par.CondSup.ResMin80.ToString("0.00") & " m²K/W")
        Else
            riga(2).AddParagraph("---")
        End If

        riga = tab.AddRow
        riga.Format.Font.Bold = True
        riga(0).AddParagraph("Resistenza dell'elemento")
        riga(1).MergeRight = 1
        riga(1).Format.Alignment = ParagraphAlignment.Center
        ' The element resistance is 1 / U: a U of 0.5 gives 2.00 m²K/W.
        riga(1).AddParagraph((1 / par.U).ToString("0.00") & " m²K/W")

        riga = tab.AddRow
        riga(1).Format.Font.Bold = True
        riga(2).Format.Font.Bold = True
        riga(2).Format.Font.Color = Colors.White
        ' Only the 80 criterion decides the verdict, which is shown in its column. It fails when
        ' ResMin80 is above 1 / U or is negative. With U 0.5, a ResMin80 of 1.2 passes, while 2.3
        ' and -1 both fail.
        If par.CondSup.ResMin80 > 1 / par.U Or par.CondSup.ResMin80 < 0 Then
            riga(2).Format.Shading.Color = Colors.Red
            riga(2).AddParagraph("Verifica non superata")
        Else
            riga(2).Format.Shading.Color = Colors.Green
            riga(2).AddParagraph("Verifica superata")
        End If



    End Sub

    ''' <summary>
    ''' Writes the inertia check: a table of attenuation, phase shift, orientation and solar
    ''' absorption factor from te, then a chart of outdoor temperatures with a coloured legend
    ''' beside it.
    ''' </summary>
    Private Sub ScriviTempest(ByRef sezione As Section, ByRef te As ClsTempEst, ByVal ind As Integer)

        sezione.AddParagraph("Verifica inerziale", "Heading2")
        sezione.AddParagraph()

        Dim tab As Table = sezione.AddTable
        tab.AddColumn("6cm")
        tab.AddColumn("4cm")

        Dim riga As Row = tab.AddRow
        riga(0).AddParagraph("Attenuazione")
        riga(1).AddParagraph(te.Fa.ToString("0.00"))

        riga = tab.AddRow
        riga(0).AddParagraph("Sfasamento")
        ' The phase shift in hours is split into whole hours and minutes: 9.75 prints as "9h 45'".
        ' Fix truncates toward zero.
        riga(1).AddParagraph(Fix(te.Phi) & "h " & (60 * (te.Phi - Fix(te.Phi))).ToString("0") & "'")

        riga = tab.AddRow
        riga(0).AddParagraph("Orientamento")
        Dim stringa As String = ""
        ' Orient values 0 to 8 map to horizontal and eight compass directions; any other value
        ' leaves the cell empty.
        Select Case te.Orient
            Case 0
                stringa = "Orizzontale"
            Case 1
                stringa = "Sud"
            Case 2
                stringa = "Sud-Est"
            Case 3
                stringa = "Est"
            Case 4
                stringa = "Nord-Est"
            Case 5
                stringa = "Nord"
            Case 6
                stringa = "Nord-Ovest"
            Case 7
                stringa = "Ovest"
            Case 8
                stringa = "Sud-Ovest"
        End Select
        riga(1).AddParagraph(stringa)

        riga = tab.AddRow
        riga(0).AddParagraph("Fattore di assorbimento solare")
        riga(1).AddParagraph(te.Alpha.ToString)

        sezione.AddParagraph()

        tab = sezione.AddTable
        tab.AddColumn("11cm")
        tab.AddColumn("4cm")
        riga = tab.AddRow
        ' The chart cell is merged down over all four rows. The three legend rows are 1.5 cm high,
        ' with bottom borders in black, red and green, and the last 2 cm row gives the chart the
        ' rest of its height.
        riga.Height = "1.5cm"
        riga(0).MergeDown = 3
        Dim percorsotemp As String = My.Computer.FileSystem.SpecialDirectories.Temp

        Dim nomefile As String = percorsotemp & "\te" & ind & ".jpg"
        GraficoTE(Nothing, te, nomefile, 400, 250)
        riga(0).AddImage(nomefile)
        riga(1).VerticalAlignment = VerticalAlignment.Bottom
        riga(1).AddParagraph("Temperatura dell'aria esterna")
        riga(1).Borders.Bottom.Width = 2
        riga(1).Borders.Bottom.Color = Colors.Black

        riga = tab.AddRow
        riga.Height = "1.5cm"
        riga(1).VerticalAlignment = VerticalAlignment.Bottom
        riga(1).AddParagraph("Temperatura superficiale esterna")
        riga(1).Borders.Bottom.Width = 2
        riga(1).Borders.Bottom.Color = Colors.Red


        riga = tab.AddRow
        riga.Height = "1.5cm"
        riga(1).VerticalAlignment = VerticalAlignment.Bottom
        riga(1).AddParagraph("Temperatura attenuata")
        riga(1).Borders.Bottom.Width = 2
        riga(1).Borders.Bottom.Color = Colors.Green

        riga = tab.AddRow
        riga.Height = "2cm"

    End Sub
    ''' <summary>
    ''' Writes the winter transmittance check against the reference, minimum-requirement and
    ''' deduction limits. DefUrif, DefUlim and DefUdetr are called first with the climate zone, and
    ''' Urif, Ulim and Udetr are read only after those calls. An optional summer check follows for
    ''' some walls.
    ''' </summary>
    Private Sub ScriviTrasm(ByRef sezione As Section, ByRef parete As ClsParetePan)

        sezione.AddParagraph("Verifica trasmittanza", "Heading2")
        sezione.AddParagraph()

        ' And binds tighter than Or, so flag 1 is used when BsupI and BsupE are both 0, or when
        ' BsupI is 1 and BsupE is 4; every other combination uses flag 0.
        If parete.BsupI = 0 And parete.BsupE = 0 Or parete.BsupI = 1 And parete.BsupE = 4 Then
            DefUrif(prog.clima.Zc, 1)

            DefUlim(prog.clima.Zc, prog.clima.Regione, 1)
        Else
            DefUrif(prog.clima.Zc, 0)

            DefUlim(prog.clima.Zc, prog.clima.Regione, 0)
        End If

        DefUdetr(prog.clima.Zc)

        'scrive tabella valori di ingresso
        Dim tab As Table = sezione.AddTable()
        tab.AddColumn("3cm")
        tab.AddColumn("10cm")


        Dim riga As Row = tab.AddRow
        With riga.Cells(0)
            .Format.Font.Bold = True
            .AddParagraph("Provincia")
        End With
        riga(1).AddParagraph(prog.clima.Prov)

        If prog.clima.Comune <> "" Then
            riga = tab.AddRow
            With riga.Cells(0)
                .Format.Font.Bold = True
                .AddParagraph("Comune")
            End With
            riga(1).AddParagraph(prog.clima.Comune)
        End If

        riga = tab.AddRow
        With riga.Cells(0)
            .Format.Font.Bold = True
            .AddParagraph("Gradi giorno")
        End With
        riga(1).AddParagraph(prog.clima.GG.ToString)

        riga = tab.AddRow
        With riga.Cells(0)
            .Format.Font.Bold = True
            .AddParagraph("Zona")
        End With
        riga(1).AddParagraph(prog.clima.Zc)
        sezione.AddParagraph()


        tab = sezione.AddTable()
        tab.AddColumn("8cm")
        tab.AddColumn("2.5cm")
        tab.AddColumn("6.5cm")

        riga = tab.AddRow
        With riga(0)
            .MergeRight = 1
            .Format.Font.Bold = True
            .AddParagraph("Verifica invernale")
        End With

        riga = tab.AddRow
        riga.VerticalAlignment = VerticalAlignment.Center
        With riga(0)
            .AddParagraph("Trasmittanza")
        End With

        Dim x As Double
        With riga(1)
            ' For BsupE 2 or 3 the value checked is the ground-contact transmittance
            ' CondSup.controTerra for the wall's orientation; otherwise it is U.
            If parete.BsupE = 2 Or parete.BsupE = 3 Then
                x = parete.CondSup.controTerra(parete.Orient)
            Else
                x = parete.U
            End If
            .AddParagraph(x.ToString("0.000") & " W/m²K")
        End With

        ' Row 1 of each limit table is used, and the column comes from Orient: -1 reads column 2,
        ' 0 reads column 0, and any other orientation reads column 1.
        Dim i As Integer = 1
        Dim U1, U2, U3 As Double
        Select Case parete.Orient
            Case -1
                U1 = Urif(i, 2)
            Case 0
                U1 = Urif(i, 0)
            Case Else
                U1 = Urif(i, 1)
        End Select
        Select Case parete.Orient
            Case -1
                U2 = Ulim(i, 2)
            Case 0
                U2 = Ulim(i, 0)
            Case Else
                U2 = Ulim(i, 1)
        End Select
        Select Case parete.Orient
            Case -1
                U3 = Udetr(i, 2)
            Case 0
                U3 = Udetr(i, 0)
            Case Else
                U3 = Udetr(i, 1)
        End Select

        ' TipoProg chooses the rows: 1 shows only the reference value, with no verdict; above 1
        ' adds the minimum-requirement limit with a verdict; 3 also adds the deduction limit. Both
        ' verdicts pass only when x is strictly below the limit, so an x equal to the limit fails.
        If prog.TipoProg = 1 Then
            riga = tab.AddRow
            riga.VerticalAlignment = VerticalAlignment.Center
            With riga(0)
                .AddParagraph("Trasmittanza di riferimento")
            End With
            With riga(1)
                .AddParagraph(U1.ToString("0.00") & " W/m²K")
            End With
        End If

        If prog.TipoProg > 1 Then
            riga = tab.AddRow
            riga.VerticalAlignment = VerticalAlignment.Center
            With riga(0)
                .AddParagraph("Trasmittanza limite requisiti minimi")
            End With
            With riga(1)
                .AddParagraph(U2.ToString("0.00") & " W/m²K")
            End With
            With riga(2)
                .Format.Font.Bold = True
                .Format.Font.Color = Colors.White
                If x < U2 Then
                    .AddParagraph("Verifica superata senza ponti termici")
                    .Shading.Color = Colors.Green
                Else
                    .AddParagraph("Verifica non superata")
                    .Shading.Color = Colors.Red
                End If
            End With
        End If

        If prog.TipoProg = 3 Then
            riga = tab.AddRow
            riga.VerticalAlignment = VerticalAlignment.Center
            With riga(0)
                .AddParagraph("Trasmittanza limite per accedere alle detrazioni")
            End With
            With riga(1)
                .AddParagraph(U3.ToString("0.00") & " W/m²K")
            End With
            With riga(2)
                .Format.Font.Bold = True
                .Format.Font.Color = Colors.White
                If x < U3 Then
                    .AddParagraph("Verifica superata")
                    .Shading.Color = Colors.Green
                Else
                    .AddParagraph("Verifica non superata")
                    .Shading.Color = Colors.Red
                End If
            End With
        End If


        sezione.AddParagraph()

        ' The summer check is written only for TipoProg 1, and only when Orient is not -1 and
        ' BsupE is 4 or more; Not (A Or B) requires that neither condition holds.
        If prog.TipoProg = 1 AndAlso Not (parete.Orient = -1 Or parete.BsupE < 4) Then
            'VERIFICA INERZIALE
            tab = sezione.AddTable()
            tab.AddColumn("6cm")
            tab.AddColumn("4.5cm")
            tab.AddColumn("6.5cm")

            riga = tab.AddRow
            With riga(0)
                .MergeRight = 1
                .Format.Font.Bold = True
                .AddParagraph("Verifica estiva")
            End With

            riga = tab.AddRow
            riga.VerticalAlignment = VerticalAlignment.Center

            With riga(0)
                .AddParagraph("Irradianza media del mese di massima insolazione")
            End With

            ' An irradiance of exactly 290 falls into the second branch and is printed with ">
            ' 290".
            If prog.clima.Ims < 290 Then
                With riga(1)
                    .AddParagraph(prog.clima.Ims.ToString("0.0") & " W/m² < 290 W/m²")
                End With

                With riga(2)
                    .Shading.Color = Colors.LightGray
                    .Format.Font.Bold = True
                    .AddParagraph("Verifica inerziale non richiesta")
                End With
            Else

                With riga(1)
                    .AddParagraph(prog.clima.Ims.ToString("0.0") & " W/m² > 290 W/m²")
                End With
                With riga(2)
                    .Format.Font.Italic = True
                    .Format.Font.Bold = True
                    .AddParagraph("Verifica inerziale richiesta")
                End With

                ' Orient above 0 covers the compass orientations listed in ScriviTempest. A mass
                ' above 230 kg/m² makes the periodic transmittance check unnecessary; otherwise
                ' Yie must be below 0.1. Any other orientation that reaches here, including 0,
                ' checks Yie against 0.18.
                If parete.Orient > 0 Then
                    riga = tab.AddRow
                    riga.VerticalAlignment = VerticalAlignment.Center
                    With riga(0)
                        .AddParagraph("Massa superficiale esclusi intonaci")
                    End With
                    If parete.MassaSupInt > 230 Then

                        With riga(1)
                            .AddParagraph(parete.MassaSupInt.ToString("0.0") & " kg/m² > 230 kg/m²")
                        End With
                        With riga(2)
                            .Shading.Color = Colors.LightGray
                            .Format.Font.Bold = True
                            .AddParagraph("Verifica trasmittanza periodica non richiesta")
                        End With
                    Else
                        With riga(1)
                            .AddParagraph(parete.MassaSupInt.ToString("0.0") & " kg/m² < 230 kg/m²")
                        End With
                        With riga(2)
                            .Format.Font.Italic = True
                            .Format.Font.Bold = True
                            .AddParagraph("Verifica trasmittanza periodica necessaria")
                        End With

                        riga = tab.AddRow
                        riga.VerticalAlignment = VerticalAlignment.Center
                        With riga(0)
                            .AddParagraph("Trasmittanza periodica")
                        End With
                        With riga(1)
                            .AddParagraph(parete.Yie.ToString("0.000") & " W/m²K")
                        End With

                        Dim YieLim As Double = 0.1
                        riga = tab.AddRow
                        riga.VerticalAlignment = VerticalAlignment.Center
                        With riga(0)
                            .AddParagraph("Trasmittanza periodica limite")
                        End With
                        With riga(1)
                            .AddParagraph(YieLim & " W/m²K")
                        End With
                        With riga(2)
                            .Format.Font.Bold = True
                            .Format.Font.Color = Colors.White
                            If parete.Yie < YieLim Then
                                .AddParagraph("Verifica superata")
                                .Format.Shading.Color = Colors.Green
                            Else
                                .AddParagraph("Verifica non superata")
                                .Format.Shading.Color = Colors.Red
                            End If
                        End With
                    End If
                Else
                    riga = tab.AddRow
                    riga.VerticalAlignment = VerticalAlignment.Center
                    With riga(0)
                        .AddParagraph("Trasmittanza periodica")
                    End With
                    With riga(1)
                        .AddParagraph(parete.Yie.ToString("0.000") & " W/m²K")
                    End With

                    Dim YieLim As Double = 0.18
                    riga = tab.AddRow
                    riga.VerticalAlignment = VerticalAlignment.Center
                    With riga(0)
                        .AddParagraph("Trasmittanza periodica limite")
                    End With
                    With riga(1)
                        .AddParagraph(YieLim & " W/m²K")
                    End With
                    With riga(2)
                        .Format.Font.Bold = True
                        .Format.Font.Color = Colors.White
                        If parete.Yie < YieLim Then
                            .AddParagraph("Verifica superata")
                            .Format.Shading.Color = Colors.Green
                        Else
                            .AddParagraph("Verifica non superata")
                            .Format.Shading.Color = Colors.Red
                        End If
                    End With
                End If

            End If
        End If
        sezione.AddParagraph()

    End Sub
    ''' <summary>
    ''' Writes the structure description: an optional picture, then a layer table with the wall
    ''' chart on the left, a table of layer properties with surface resistances, a list of symbols,
    ''' and a table of steady-state and dynamic parameters.
    ''' </summary>
    Private Sub ScriviStrati(ByRef sezione As Section, ByRef parete As ClsParetePan, ByVal ind As Integer, _
                             Optional ByRef terra As ClsControTerra = Nothing)
        sezione.AddParagraph("Descrizione struttura", "Heading2")

        If fFoto <> "" Then
            Dim im As MigraDoc.DocumentObjectModel.Paragraph = sezione.AddParagraph
            im.Format.Alignment = ParagraphAlignment.Center

            im.AddImage(fFoto)
            sezione.AddParagraph("")
        End If

        ' These tables are built with New Table and added with sezione.Add once filled, while the
        ' other writers use sezione.AddTable.
        Dim tab As New Table
        tab.AddColumn(Unit.FromCentimeter(6.5))
        tab.AddColumn(Unit.FromCentimeter(1.0))
        tab.AddColumn(Unit.FromCentimeter(1.5))
        tab.AddColumn(Unit.FromCentimeter(4.0))
        tab.AddColumn(Unit.FromCentimeter(4.0))

        tab.Rows.VerticalAlignment = VerticalAlignment.Center
        ' The layer table is sized to rig = 12 rows, and the chart in column 0 spans them through
        ' MergeDown = rig - 1.
        Dim rig As Integer = 12

        Dim riga As Row = tab.AddRow
        riga.Cells(0).MergeDown = rig - 1
        Dim nomefile As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\graf" & ind & ".jpg"
        ' The chart is written to a temp file named with ind, so each wall's chart stays separate.
        GraficoUrsa(Nothing, parete, 10, 20, 10, 20, 1, nomefile, 200, 200, 100)
        riga.Cells(0).AddImage(nomefile)


        Dim addRige As Integer = 0
        ' With fewer than 12 layers, blank rows are added to centre the layers beside the chart.
        ' addRige = CInt((12 - count) / 2), rounding halves to even: with 3 layers, CInt(4.5) = 4,
        ' so 3 blank rows follow the first row and the layers start on row 5.
        If parete.materiali.Count < rig Then
            addRige = CInt((rig - parete.materiali.Count) / 2)
            For i = 1 To addRige - 1
                riga = tab.AddRow
            Next
        End If

        ' Layers start right after the padding; the first row, which holds the chart, never
        ' carries a layer.
        For i = 1 To parete.materiali.Count
            'scrive la prima colonna e la seconda
            riga = tab.AddRow

            riga.Cells(1).Borders.Width = 1

            riga.Cells(1).AddParagraph(i.ToString)

            riga.Cells(2).Borders.Width = 1
            riga.Cells(2).AddParagraph(parete.materiali(i - 1).cat)

            ' Without a group label, the description spans columns 3 and 4. With a label,
            ' consecutive layers sharing the same descrMulti form a group: the label is written
            ' once in column 3 and merged down over the group, and each layer's own description
            ' goes in column 4.
            If parete.materiali(i - 1).descrMulti = "" Then
                riga.Cells(3).MergeRight = 1
                riga.Cells(3).Borders.Width = 1
                riga.Cells(3).AddParagraph(parete.materiali(i - 1).descr)
            Else
                Dim desc As String = parete.materiali(i - 1).descrMulti
                riga.Cells(3).Borders.Width = 1

                riga.Cells(3).AddParagraph(parete.materiali(i - 1).descrMulti)

                riga.Cells(4).Borders.Width = 1
                riga.Cells(4).AddParagraph(parete.materiali(i - 1).descr)

                Dim nir As Integer = 1  'numero di postazioni per righe multiple
                ' nir counts the layers in the group so far. Example: if layers 2, 3 and 4 share a
                ' label, at i = 2 the loop adds rows for 3 and 4, nir ends at 3, the label merges
                ' down 2 rows, and i jumps to 4, so Next resumes at layer 5.
                Do While i + nir <= parete.materiali.Count AndAlso parete.materiali(i - 1 + nir).descrMulti = desc
                    tab.AddRow()
                    Dim wrMulti As Row = tab.Rows(tab.Rows.Count - 1)


                    wrMulti.Cells(1).Borders.Width = 1
                    wrMulti.Cells(1).AddParagraph((i + nir).ToString)

                    wrMulti.Cells(2).Borders.Width = 1
                    wrMulti.Cells(2).AddParagraph(parete.materiali(i - 1 + nir).cat)

                    wrMulti.Cells(4).Borders.Width = 1
                    wrMulti.Cells(4).AddParagraph(parete.materiali(i - 1 + nir).descr)

                    nir = nir + 1
                    If i + nir > parete.materiali.Count Then Exit Do
                Loop

                riga.Cells(3).MergeDown = nir - 1
                i = i + (nir - 1)
            End If

        Next

        ' Trailing blank rows bring the table to 12 rows when addRige is at least 1: 1 + (addRige
        ' - 1) + count + (12 - addRige - count). With 3 layers this adds rows 8 to 12. With 12 or
        ' more layers nothing is added, and the table has count + 1 rows.
        For i As Integer = addRige + parete.materiali.Count + 1 To rig
            tab.AddRow()
        Next

        sezione.Add(tab)
        sezione.AddParagraph()

        Dim para As Paragraph = sezione.AddParagraph("")
        para.AddLineBreak()
        para.AddLineBreak()



        Dim MyFont As MigraDoc.DocumentObjectModel.Font
        Dim mySubFont As MigraDoc.DocumentObjectModel.Font

        tab = New Table
        tab.Borders.Width = 1
        tab.AddColumn("1cm")
        For i As Integer = 1 To 9
            tab.AddColumn("1.8cm")
        Next
        tab.Columns(0).Format.Alignment = ParagraphAlignment.Center
        For i As Integer = 1 To 9
            tab.Columns(i).Format.Alignment = ParagraphAlignment.Right
        Next

        riga = tab.AddRow
        riga.Shading.Color = Colors.LightGray
        riga.VerticalAlignment = VerticalAlignment.Center
        riga.Format.Alignment = ParagraphAlignment.Center

        Dim pa As Paragraph = riga(1).AddParagraph("s")
        pa.AddLineBreak()
        pa.AddText("[m]")

        pa = riga(2).AddParagraph()
        ' In the Symbol font the Latin letters r, l and m print as the Greek rho, lambda and mu.
        MyFont = New MigraDoc.DocumentObjectModel.Font("Symbol")
        pa.AddFormattedText("r", MyFont)
        pa.AddLineBreak()
        pa.AddText("[kg/m³]")

        pa = riga(3).AddParagraph()
        pa.AddFormattedText("l", MyFont)
        pa.AddLineBreak()
        pa.AddText("[W/mK]")

        pa = riga(4).AddParagraph("c")
        pa.AddLineBreak()
        pa.AddText("[J/kgK]")


        pa = riga(5).AddParagraph()
        pa.AddFormattedText("m", MyFont)
        pa.AddLineBreak()
        pa.AddText(" [-]")

        pa = riga(6).AddParagraph("M")
        ' Subscript font, used for the subscripts in Ms and SD here and in the symbol list below.
        mySubFont = New Font
        mySubFont.Subscript = True
        pa.AddFormattedText("s", mySubFont)
        pa.AddLineBreak()
        pa.AddText("[kg/m²]")

        pa = riga(7).AddParagraph("R")
        pa.AddLineBreak()
        pa.AddText("[m²K/W]")

        pa = riga(8).AddParagraph("S")
        pa.AddFormattedText("D", mySubFont)
        pa.AddLineBreak()
        pa.AddText("[m]")

        pa = riga(9).AddParagraph()
        pa.AddText("a")
        pa.AddLineBreak()
        pa.AddText("[m²/Ms]")


        ' Rse sits on a row above the layers and Rsi on a row below them, both in the R column.
        riga = tab.AddRow
        riga(7).AddParagraph(parete.Rse.ToString("0.00"))

        For i As Integer = 1 To parete.materiali.Count
            Dim mat As ClsMateriale = parete.materiali(i - 1)

            riga = tab.AddRow
            riga(0).AddParagraph(i.ToString)

            riga(1).AddParagraph(mat.Spess.ToString("0.000"))

            riga(2).AddParagraph(mat.Rho.ToString("0.0"))

            riga(3).AddParagraph(mat.Lambda.ToString("0.000"))

            riga(4).AddParagraph(mat.C.ToString("0.0"))

            ' A Mu of -1 is printed as "var" instead of a number.
            If mat.Mu = -1 Then
                riga(5).AddParagraph("var")
            Else
                riga(5).AddParagraph(mat.Mu.ToString("0.0"))
            End If

            riga(6).AddParagraph(mat.MassaSup.ToString("0.0"))

            riga(7).AddParagraph(mat.Res.ToString("0.00"))

            riga(8).AddParagraph(mat.SpEq.ToString("0.00"))

            ' Diff is multiplied by 1,000,000 to match the m²/Ms unit in the header: 0.0000005
            ' prints as 0.500.
            riga(9).AddParagraph((1000000 * mat.Diff).ToString("0.000"))
        Next

        riga = tab.AddRow
        riga(7).AddParagraph(parete.Rsi.ToString("0.00"))

        sezione.Add(tab)

        sezione.AddParagraph()

        tab = New Table
        tab.AddColumn("1cm")
        tab.AddColumn("8cm")

        riga = tab.AddRow
        riga(0).MergeRight = 1
        riga(0).Format.Font.Bold = True
        riga(0).AddParagraph("Elenco simboli")

        riga = tab.AddRow
        riga(0).AddParagraph("s")
        riga(1).AddParagraph("Spessore")

        riga = tab.AddRow
        riga(0).AddParagraph().AddFormattedText("r", MyFont)
        riga(1).AddParagraph("Densità")

        riga = tab.AddRow
        riga(0).AddParagraph().AddFormattedText("l", MyFont)
        riga(1).AddParagraph("Conduttività")

        riga = tab.AddRow
        riga(0).AddParagraph("c")
        riga(1).AddParagraph("Calore specifico")

        riga = tab.AddRow
        riga(0).AddParagraph().AddFormattedText("m", MyFont)
        riga(1).AddParagraph("Fattore di resistenza al vapore")

        riga = tab.AddRow
        riga(0).AddParagraph("M").AddFormattedText("s", mySubFont)
        riga(1).AddParagraph("Massa superficiale")

        riga = tab.AddRow
        riga(0).AddParagraph("R")
        riga(1).AddParagraph("Resistenza termica")

        riga = tab.AddRow
        riga(0).AddParagraph("S").AddFormattedText("D", mySubFont)
        riga(1).AddParagraph("Spessore equivalente d'aria")

        riga = tab.AddRow
        riga(0).AddParagraph().AddText("a")
        riga(1).AddParagraph("Diffusività")

        sezione.Add(tab)

        sezione.AddParagraph()


        ' Parameter table with a label column and four 1.5 cm columns. Steady-state rows merge the
        ' label over three columns and put value and unit in columns 3 and 4. Dynamic rows put the
        ' winter value and unit in columns 1 and 2 and the summer ones in 3 and 4.
        tab = New Table
        tab.AddColumn(Unit.FromCentimeter(4.5))
        For i As Integer = 1 To 4
            tab.AddColumn(Unit.FromCentimeter(1.5))
        Next

        tab.Rows.VerticalAlignment = VerticalAlignment.Center
        tab.Columns(1).Format.Alignment = ParagraphAlignment.Right
        tab.Columns(3).Format.Alignment = ParagraphAlignment.Right


        riga = tab.AddRow
        riga(0).Format.Font.Bold = True
        riga(0).MergeRight = 4

        riga(0).AddParagraph("Parametri stazionari")

        riga = tab.AddRow
        riga(0).MergeRight = 2
        riga(0).AddParagraph("Spessore totale")

        riga(3).AddParagraph(parete.Spess.ToString("0.000"))
        riga(4).AddParagraph("m")

        riga = tab.AddRow
        riga(0).MergeRight = 2
        riga(0).AddParagraph("Massa superficiale")

        riga(3).AddParagraph(parete.MassaSup.ToString("0.0"))
        riga(4).AddParagraph("kg/m²")

        riga = tab.AddRow
        riga(0).MergeRight = 2
        riga(0).AddParagraph("Massa superficiale esclusi intonaci")

        riga(3).AddParagraph(parete.MassaSupInt.ToString("0.0"))
        riga(4).AddParagraph("kg/m²")

        riga = tab.AddRow
        riga(0).MergeRight = 2
        riga(0).AddParagraph("Resistenza")

        ' The resistance shown is 1 / U of the whole element.
        riga(3).AddParagraph((1 / parete.U).ToString("0.00"))
        riga(4).AddParagraph("m²K/W")

        riga = tab.AddRow
        riga(0).MergeRight = 2
        riga(0).AddParagraph("Trasmittanza U")

        riga(3).AddParagraph(parete.U.ToString("0.00"))
        riga(4).AddParagraph("W/m²K")

        ' The ground-contact transmittance appears only for BsupE 2 or 3, the same condition
        ' ScriviTrasm uses.
        If parete.BsupE = 2 Or parete.BsupE = 3 Then
            riga = tab.AddRow
            riga(0).MergeRight = 2
            riga(0).AddParagraph("Trasmittanza struttura-terreno")

            riga(3).AddParagraph(parete.CondSup.controTerra(parete.Orient).ToString("0.00"))
            riga(4).AddParagraph("W/m²K")
        End If

        tab.AddRow()
        riga = tab.AddRow
        riga.Format.Font.Bold = True
        riga(0).AddParagraph("Parametri dinamici")
        riga(1).MergeRight = 1
        riga(1).AddParagraph("Valori invernali")
        riga(3).Format.Alignment = ParagraphAlignment.Left
        riga(3).MergeRight = 1
        riga(3).AddParagraph("Valori estivi")

        riga = tab.AddRow
        riga(0).AddParagraph("Trasmittanza periodica Yie")
        riga(1).AddParagraph(parete.ParInerz.Yie.ToString("0.00"))
        riga(2).AddParagraph("W/m²K")
        riga(3).AddParagraph(parete.ParInerz.YieEst.ToString("0.00"))
        riga(4).AddParagraph("W/m²K")


        riga = tab.AddRow
        riga(0).AddParagraph("Fattore di attenuazione")
        riga(1).AddParagraph(parete.ParInerz.Fa.ToString("0.00"))

        riga(3).AddParagraph(parete.ParInerz.FaEst.ToString("0.00"))

        riga = tab.AddRow
        riga(0).AddParagraph("Sfasamento")
        riga(1).AddParagraph(Fix(parete.ParInerz.Phi) & "h " & (60 * (parete.ParInerz.Phi - Fix(parete.ParInerz.Phi))).ToString("0") & "'")

        riga(3).AddParagraph(Fix(parete.ParInerz.PhiEst) & "h " & (60 * (parete.ParInerz.PhiEst - Fix(parete.ParInerz.PhiEst))).ToString("0") & "'")

        riga = tab.AddRow
        riga(0).AddParagraph("Capacità interna")
        riga(1).AddParagraph(parete.ParInerz.ChiInt.ToString("0.0"))
        riga(2).AddParagraph("kJ/m²K")
        riga(3).AddParagraph(parete.ParInerz.ChiIntEst.ToString("0.0"))
        riga(4).AddParagraph("kJ/m²K")

        riga = tab.AddRow
        riga(0).AddParagraph("Capacità esterna")
        riga(1).AddParagraph(parete.ParInerz.ChiEst.ToString("0.0"))
        riga(2).AddParagraph("kJ/m²K")
        riga(3).AddParagraph(parete.ParInerz.ChiEstEst.ToString("0.0"))
        riga(4).AddParagraph("kJ/m²K")

        riga = tab.AddRow
        riga(0).AddParagraph("Ammettenza interna")
        riga(1).AddParagraph(parete.ParInerz.Yii.ToString("0.00"))
        riga(2).AddParagraph("W/m²K")
        riga(3).AddParagraph(parete.ParInerz.YiiEst.ToString("0.00"))
        riga(4).AddParagraph("W/m²K")

        riga = tab.AddRow
        riga(0).AddParagraph("Ammettenza esterna")
        riga(1).AddParagraph(parete.ParInerz.Yee.ToString("0.00"))
        riga(2).AddParagraph("W/m²K")
        riga(3).AddParagraph(parete.ParInerz.YeeEst.ToString("0.00"))
        riga(4).AddParagraph("W/m²K")

        sezione.Add(tab)

    End Sub
    ''' <summary>
    ''' Builds the header after the first render, because it prints pagTot as text. Every section
    ''' gets the same table in its primary and even-page headers. Only the first section sets
    ''' DifferentFirstPageHeaderFooter, so only its first page shows the FirstPage header.
    ''' </summary>
    Private Sub DefinisciIntestazione(ByVal doc As Document, ByVal bRtf As Byte)
        Dim tabTitolo As New Table
        tabTitolo.AddColumn("14.5cm")
        tabTitolo.AddColumn("2.5cm")

        Dim wr As Row = tabTitolo.AddRow
        wr.VerticalAlignment = VerticalAlignment.Center
        wr(1).Format.Alignment = ParagraphAlignment.Right
        ' RTF gets the logo at 4 cm width and the preview and PDF at 2 cm; both are capped at 4 cm
        ' height and rasterized by RidFoto at 150 pixels per inch.
        If bRtf = 1 Then
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\PRIDAVEX41logo.png", 4, 4, 150))
        Else
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\PRIDAVEX41logo.png", 2, 4, 150))

        End If

        ' The clone is taken before the date and page text are added, so the first-page header
        ' holds only the logo.
        Dim tabTitoloPrima As Table = tabTitolo.Clone
        wr(0).AddParagraph(Now.ToLongDateString)
        Dim pagina As MigraDoc.DocumentObjectModel.Paragraph = wr(0).AddParagraph("Pagina ")
        ' The page field is filled in for each page at render time, while the total is fixed text:
        ' with pagTot 12, page 3 reads "Pagina 3 di 12".
        pagina.AddPageField()
        pagina.AddText(" di " & pagTot)

        Dim ind As Integer = 0
        For Each sezione As Section In doc.Sections

            ind = ind + 1
            sezione.PageSetup.DifferentFirstPageHeaderFooter = (ind = 1) 'intestazione diversa solo per la prima pagina

            sezione.PageSetup.OddAndEvenPagesHeaderFooter = True
            sezione.Headers.Primary.Format.Alignment = ParagraphAlignment.Center

            ' Clones are added so that each header holds its own copy of the table.
            sezione.Headers.FirstPage.Add(tabTitoloPrima.Clone)

            sezione.Headers.Primary.Add(tabTitolo.Clone)
            sezione.Headers.EvenPage.Add(tabTitolo.Clone)
        Next

    End Sub
    ''' <summary>
    ''' Resizes an image file to a target width w in centimetres, keeping its aspect ratio and
    ''' capping the height at maxH when maxH is above 0. It rasterizes at pixPo pixels per inch,
    ''' saves a PNG in the temp folder and returns its path, or Nothing if the source cannot be
    ''' read.
    ''' </summary>
    Public Function RidFoto(ByVal foto As String, ByVal w As Double, ByVal maxH As Double, _
                            ByVal pixPo As Integer) As String

        ' A new Guid gives each call its own file name, so logos of different sizes built in one
        ' pass do not overwrite each other. The files stay in the temp folder.
        Dim foto2 As String = My.Computer.FileSystem.SpecialDirectories.Temp & _
        "\foto" & Guid.NewGuid.ToString("N") & "Rid.png"

        Dim imm As Image
        Try
            ' Read, and below written, through a stream: GDI+ does not map "\" paths under Mono.
            imm = Image.FromStream(New MemoryStream(File.ReadAllBytes(foto)))
        Catch ex As Exception
            Return Nothing
        End Try

        ' A 300 by 100 pixel logo with w 4 gives h 1.33 cm. A 100 by 200 logo gives h 8, which is
        ' over maxH 4, so h becomes 4 and w becomes 2.
        Dim h As Double = w * imm.Height / imm.Width
        If maxH > 0 AndAlso h > maxH Then
            h = maxH
            w = h * imm.Width / imm.Height
        End If

        ' Centimetres become pixels through 2.54 cm per inch: w 4 at 150 gives CInt(236.2) = 236
        ' pixels, and h 1.33 gives 79.
        Dim wpix As Integer = CInt(w * pixPo / 2.54)
        Dim Hpix As Integer = CInt(h * pixPo / 2.54)

        Dim BitMapImage As New Bitmap(wpix, Hpix)

        ' With the resolution set to pixPo, the bitmap's physical size is w by h centimetres for
        ' anything that sizes images by their resolution.
        BitMapImage.SetResolution(pixPo, pixPo)

        Dim Grafica As Graphics = Graphics.FromImage(BitMapImage)

        Grafica.InterpolationMode = InterpolationMode.HighQualityBicubic


        Grafica.DrawImage(imm, 0, 0, wpix, Hpix)

        ' The resized bitmap is saved before the Graphics and both images are disposed.
        SalvaImmagine(BitMapImage, foto2, Imaging.ImageFormat.Png)
        Grafica.Dispose()
        BitMapImage.Dispose()
        imm.Dispose()

        Return foto2

    End Function
    ''' <summary>
    ''' Sets footers and margins for every section, so it must run after all sections exist. The
    ''' primary and even-page footers hold a text line and a small logo. The first-page footer holds
    ''' a larger logo alone in its middle column, and it shows only where DefinisciIntestazione
    ''' turns on DifferentFirstPageHeaderFooter, which is the first section.
    ''' </summary>
    Private Sub DefinisciPieDiPagina(ByVal doc As Document, ByVal bRtf As Byte)
        Dim tabPie As New Table
        tabPie.AddColumn("14.5cm")
        tabPie.AddColumn("2.5cm")


        Dim wr As Row = tabPie.AddRow
        wr.VerticalAlignment = VerticalAlignment.Center

        Dim pa As MigraDoc.DocumentObjectModel.Paragraph = wr(0).AddParagraph("Azienda Esempio SpA ")
        pa.Format.Font.Bold = True
        pa.Format.Font.Size = 12

        ' The same bullet is added once directly and once as a clone, so both separators share its
        ' colour and weight.
        Dim dot As New FormattedText
        dot.AddText(" • ")
        dot.Font.Color = URSARelRosso
        dot.Bold = False
        pa.Add(dot)

        Dim testoBlu As New FormattedText
        testoBlu.AddText("www.azienda.example ")
        testoBlu.Bold = False
        pa.Add(testoBlu)

        pa.Add(dot.Clone)

        testoBlu = New FormattedText
        testoBlu.AddText("tecnico@azienda.example")
        testoBlu.Bold = False
        pa.Add(testoBlu)

        ' RTF logo widths are doubled: 5 and 8 cm instead of 2.5 and 4 cm.
        If bRtf = 1 Then
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\logoRelURSA.png", 5, 4, 150))
        Else
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\logoRelURSA.png", 2.5, 4, 150))
        End If

        Dim tabPiePrima As New Table
        tabPiePrima.AddColumn("6.5cm")
        tabPiePrima.AddColumn("4.0cm")
        tabPiePrima.AddColumn("6.5cm")

        wr = tabPiePrima.AddRow

        If bRtf = 1 Then
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\logoRelURSA.png", 8, 8, 150))
        Else
            wr(1).AddImage(RidFoto(percorsoAppl & "\Resources\logoRelURSA.png", 4, 4, 150))
        End If

        For Each sezione As Section In doc.Sections
            ' Imposta margini. MigraDoc 6 forbids changing DefaultPageSetup, so they go on each
            ' section.
            sezione.PageSetup.LeftMargin = "2cm"
            ' The right margin is copied from the document default, while the other three are
            ' fixed values.
            sezione.PageSetup.RightMargin = doc.DefaultPageSetup.RightMargin
            sezione.PageSetup.TopMargin = "4cm"
            sezione.PageSetup.BottomMargin = "4cm"
            sezione.PageSetup.OddAndEvenPagesHeaderFooter = True
            sezione.Footers.Primary.Format.Alignment = ParagraphAlignment.Center
            sezione.Footers.Primary.Add(tabPie.Clone)
            sezione.Footers.EvenPage.Add(tabPie.Clone)
            sezione.Footers.FirstPage.Add(tabPiePrima.Clone)
        Next
    End Sub
    ''' <summary>
    ''' Styles shared by the preview and both exports; DefinisciPieDiPagina sets the margins. Normal
    ''' text uses URSARelBlu.
    ''' </summary>
    Private Sub DefinisciStili(ByVal doc As Document)
        Dim style As Style = doc.Styles("Normal")
        style.Font.Name = "Verdana"
        style.Font.Size = 9
        style.Font.Color = URSARelBlu

        style = doc.Styles("Heading1")
        style.Font.Name = "Verdana"
        style.Font.Size = 14
        style.Font.Bold = True
        style.ParagraphFormat.SpaceAfter = 6
        style.ParagraphFormat.SpaceBefore = 10

        style = doc.Styles("Heading2")
        style.Font.Name = "Verdana"
        style.Font.Size = 12
        style.Font.Bold = True
        style.ParagraphFormat.SpaceBefore = 4
        style.ParagraphFormat.SpaceAfter = 2

        style = doc.Styles("Heading3")
        style.Font.Name = "Verdana"
        style.Font.Size = 10
        style.Font.Bold = True
        style.ParagraphFormat.SpaceBefore = 2
        style.ParagraphFormat.SpaceAfter = 2
        style.ParagraphFormat.Alignment = ParagraphAlignment.Left

        style = doc.Styles("Footer")
        style.Font.Name = "Verdana"
        style.Font.Size = 12
        style.Font.Color = URSARelBlu
    End Sub
    ''' <summary>
    ''' Rebuilds the current report with bRtf 1 for the larger logos and renders the preview's
    ''' document to the chosen RTF file. It then rebuilds with 0 so the preview gets its normal
    ''' logos back. A cancelled dialog leaves FileName empty, and nothing happens.
    ''' </summary>
    Private Sub BtnRTF_Click(sender As Object, e As EventArgs) Handles btnRTF.Click
        Dim SFD As New SaveFileDialog With {.Filter = "File Word (*.rtf)|*.rtf"}

        SFD.ShowDialog(Me)

        Dim nome As String = SFD.FileName

        If nome <> "" Then

            If IDpar = 0 Then
                CreaDocProgetto(1)
            Else
                CreaDocParete(prog.pareti(IDpar - 1), 1)
            End If

            Dim rtf As New RtfDocumentRenderer
            ' The third argument is the working directory given to the renderer, left empty here.
            rtf.Render(view.Document, nome, "")

            If IDpar = 0 Then
                CreaDocProgetto(0)
            Else
                CreaDocParete(prog.pareti(IDpar - 1), 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Exports the document already in the preview, which was built with bRtf 0, to PDF. Rendering
    ''' a clone leaves the preview's document untouched, and the saved path is then passed to
    ''' ApriDocumento.
    ''' </summary>
    Private Sub BtnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click
        Dim SFD As New SaveFileDialog With {.Filter = "File PDF (*.pdf)|*.pdf"}

        SFD.ShowDialog(Me)

        Dim nome As String = SFD.FileName
        If nome <> "" Then
            ' PDFsharp 6 always writes Unicode text: the old False (non-Unicode) now throws.
            Dim pdf As New PdfDocumentRenderer()
            pdf.Document = view.Document.Clone
            pdf.RenderDocument()


            pdf.PdfDocument.Save(nome)

            ApriDocumento(nome)
        End If
    End Sub
    Private Sub BtnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click

        view.FirstPage()
        txtPag.Text = view.Page.ToString
    End Sub
    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        view.PrevPage()
        txtPag.Text = view.Page.ToString
    End Sub
    Private Sub BtnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        view.NextPage()
        txtPag.Text = view.Page.ToString
    End Sub
    Private Sub BtnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        view.LastPage()
        txtPag.Text = view.Page.ToString
    End Sub
    Private Sub TxtPag_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPag.KeyPress

        ' The typed character is replaced by what Interi returns for it.
        e.KeyChar = Interi(e.KeyChar)

    End Sub
    Private Sub TxtPag_TextChanged(sender As Object, e As EventArgs) Handles txtPag.TextChanged
        ' Non-numeric text, including an empty box, is ignored. Out-of-range values are clamped to
        ' 1 or pagTot, and setting Text raises this handler again with the clamped value. Typing
        ' 12 with pagTot 7 writes "7"; the nested call moves to page 7, and so does the outer one.
        If Not IsNumeric(txtPag.Text) Then Exit Sub
        If Val(txtPag.Text) < 1 Then
            txtPag.Text = "1"
        End If
        If Val(txtPag.Text) > pagTot Then
            txtPag.Text = pagTot.ToString
        End If
        view.Page = CInt(txtPag.Text)
    End Sub
    Private Sub BtnChiudi_Click(sender As Object, e As EventArgs) Handles btnChiudi.Click
        ' The form is disposed right after closing, so this instance cannot be shown again.
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub BtnZoomPiu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomPiu.Click
        ' The zoom-in button selects BestFit, and the zoom-out button selects FullPage.
        view.Zoom = MigraDoc.Rendering.Forms.Zoom.BestFit
    End Sub

    Private Sub BtnZoomMeno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomMeno.Click
        view.Zoom = MigraDoc.Rendering.Forms.Zoom.FullPage
    End Sub

    Private Sub FrmRtfRep_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Each activation rebuilds the document from prog, so changes made elsewhere show when the
        ' form regains focus, and the preview returns to page 1 each time.
        If IDpar = 0 Then
            CreaDocProgetto(0)
        Else
            CreaDocParete(prog.pareti(IDpar - 1), 0)
        End If
    End Sub
End Class
