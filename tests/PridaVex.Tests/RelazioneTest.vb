Imports System.Reflection
Imports System.Windows.Forms
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.Tables
Imports MigraDoc.Rendering
Imports PridaVex
Imports Xunit

''' <summary>Le relazioni: le parti scelte in FrmSelRel e il documento che FrmRtfRep ne costruisce.</summary>
Public Class RelazioneTest
    Inherits ProvaProgramma

    ''' <summary>Un progetto a Milano; ogni struttura è data dall'esterno come "cat|norma|ID|spessore".</summary>
    Private Sub Progetto(ParamArray pareti()() As String)
        PridaVex.My.MyProject.Forms.FrmMainPan.MisuraInt()      ' la finestra principale, se nasce ora, rifà prog
        prog = New ClsProgPan With {.descr = "Prova"}
        prog.clima.Sigla = "MI"
        prog.condInt.Calcola()
        For Each strati In pareti
            Dim p As New ClsParetePan(prog.clima) With {.descr = "Parete " & (prog.pareti.Count + 1)}
            For Each s As String In strati
                Dim a() As String = s.Split("|"c)
                Dim m As ClsMateriale = ApriMateriale(a(0), CInt(a(2)), conn, a(1))(0)
                m.Spess = Val(a(3))
                p.materiali.Add(m)
            Next
            p.CalcMassaSup()
            p.CalcU()
            p.CalcF()
            prog.pareti.Add(p)
        Next
    End Sub

    ''' <summary>Sceglie in FrmSelRel le sole parti date e la struttura IDpar; FrmRtfRep costruisce il documento quando si attiva.</summary>
    Private Function Relazione(IDpar As Integer, ParamArray parti() As Integer) As FrmRtfRep
        Dim sel As New FrmSelRel With {.IDpar = IDpar}
        For Each chk As CheckBox In sel.grpSez.Controls
            chk.Checked = parti.Contains(CInt(chk.Tag))
        Next
        Gestore(sel, "BtnOK_Click", sel.btnOK)
        sel.Dispose()
        Dim rel As FrmRtfRep = PridaVex.My.MyProject.Forms.FrmRtfRep
        Gestore(rel, "FrmRtfRep_Activated", rel)
        Return rel
    End Function

    ''' <summary>
    ''' Il progetto con due pareti verso l'esterno e le parti 1, 3, 5 e 8: la prima sezione ha i dati
    ''' e il riassunto, poi una sezione per parete con i soli titoli chiesti (l'asciugatura, non
    ''' chiesta, manca comunque senza strato bagnato); il PDF ha le pagine che dicono l'anteprima e
    ''' l'intestazione "Pagina N di M". Ogni parete ha i suoi file dei grafici (il PDF li legge solo
    ''' alla fine), e il disegno degli strati di 200 pixel, a 96 dpi, misura 150 punti (5.3 cm nella
    ''' sua cella di 6.5 cm).
    ''' </summary>
    <Fact>
    Public Sub RelazioneDelProgettoConLePartiScelte()
        Progetto({"MUR|10355|1|0.12"}, {"MUR|10355|1|0.12", "ISO|10351|3|0.06"})
        prog.pareti(1).materiali(1).descrMulti = "Pannello"     ' l'ultimo strato con la descrizione di un gruppo
        Dim rel As FrmRtfRep = Relazione(0, 1, 3, 5, 8)
        Dim doc As Document = rel.view.Document
        Assert.Equal(3, doc.Sections.Count)
        For i As Integer = 1 To 2
            Assert.Equal({"Struttura " & i & ": Parete " & i, "Descrizione struttura", "Condizioni esterne e interne",
                          "Verifica della condensa interstiziale", "Verifica inerziale"}, Titoli(doc.Sections(i), "Heading1", "Heading2"))
        Next
        Assert.Empty(Immagini(doc.Sections(1)).Intersect(Immagini(doc.Sections(2))))
        Assert.Equal(150, PdfSharp.Drawing.XImage.FromFile(Immagini(doc.Sections(1)).First).PointWidth, 1)
        Dim pdf As New PdfDocumentRenderer With {.Document = doc.Clone}
        pdf.RenderDocument()
        Dim pagine As Integer = pdf.PdfDocument.PageCount
        Assert.Equal("/ " & pagine, rel.lblPagTot.Text)
        Assert.Contains(" di " & pagine, MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc.Sections(1).Headers.Primary))
        rel.Dispose()
    End Sub

    ''' <summary>
    ''' Parete dall'esterno: calcestruzzo armato 0.2 m, bagnato, XPS 0.06 m, mattoni 0.12 m. La sua
    ''' relazione con la sola asciugatura, senza che la finestra dell'asciugatura sia mai stata
    ''' aperta: il grafico è quello che la finestra disegna poi per la stessa struttura, e le righe
    ''' degli anni seguenti sono le sue righe "settembre n" (anni interi, g/m²).
    ''' </summary>
    <Fact>
    Public Sub AsciugaturaDellaStrutturaDellaRelazione()
        Progetto({"CLS|10351|2|0.2", "ISO|10351|12|0.06", "MUR|10355|1|0.12"})
        prog.pareti(0).indBagnato = 1
        PridaVex.My.MyProject.Forms.FrmAsciug = Nothing
        Dim rel As FrmRtfRep = Relazione(1, 7)
        Dim asc As FrmAsciug = PridaVex.My.MyProject.Forms.FrmAsciug
        Dim grafico() As Byte = Png(asc.picCond.Image)
        Dim sez As Section = rel.view.Document.Sections(0)
        Assert.Equal({"Struttura: Parete 1", "Tempo di asciugatura"}, Titoli(sez, "Heading1", "Heading2"))
        Dim tab As Table = sez.Elements.OfType(Of Table).First
        Dim anni = tab.Rows.Cast(Of Row).Skip(14).Select(Function(r) Testo(r(0)) & " " & Testo(r(2)) & " " & Testo(r(4)))

        asc.IDpar = 1
        Gestore(asc, "FrmAsciug_Load", asc)
        Gestore(asc, "FrmAsciug_Activated", asc)
        asc.cboStrati.SelectedIndex = 0
        Dim schermo = asc.grdCond.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.HeaderCell.Value).StartsWith("settembre ")) _
            .Select(Function(r) CStr(r.HeaderCell.Value & " " & r.Cells("CondAcc2").Value & " " & r.Cells("CondAcc3").Value))
        Assert.NotEmpty(schermo)
        Assert.Equal(schermo, anni)
        Assert.Equal(grafico, Png(asc.picCond.Image))
        rel.Dispose()
        asc.Dispose()
    End Sub

    Private Shared Function Titoli(sez As Section, ParamArray stili() As String) As IEnumerable(Of String)
        Return sez.Elements.OfType(Of Paragraph).Where(Function(p) stili.Contains(p.Style)).Select(Function(p) Testo(p))
    End Function

    ''' <summary>I file delle immagini nelle tabelle della sezione.</summary>
    Private Shared Function Immagini(sez As Section) As IEnumerable(Of String)
        Return sez.Elements.OfType(Of Table).SelectMany(Function(t) t.Rows.Cast(Of Row)).SelectMany(Function(r) r.Cells.Cast(Of Cell)) _
            .SelectMany(Function(c) c.Elements.OfType(Of Shapes.Image)).Select(Function(im) im.Name)
    End Function

    Private Shared Function Testo(c As Cell) As String
        Return String.Concat(c.Elements.OfType(Of Paragraph).Select(Function(p) Testo(p)))
    End Function

    Private Shared Function Testo(p As Paragraph) As String
        Return String.Concat(p.Elements.OfType(Of Text).Select(Function(t) t.Content))
    End Function

    Private Shared Function Png(img As System.Drawing.Image) As Byte()
        Using s As New System.IO.MemoryStream
            img.Save(s, System.Drawing.Imaging.ImageFormat.Png)
            Return s.ToArray
        End Using
    End Function

    Private Shared Sub Gestore(frm As Form, nome As String, mittente As Object)
        frm.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {mittente, EventArgs.Empty})
    End Sub
End Class
