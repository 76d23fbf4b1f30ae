Imports System.Reflection
Imports System.Windows.Forms
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.Rendering
Imports PridaVex
Imports Xunit

Public Class RelazioneTest
    Inherits ProvaProgramma

    ''' <summary>Un progetto a Milano con due pareti di mattoni pieni 0.12 m (la seconda isolata con EPS 0.06 m).</summary>
    Private Sub ProgettoDiProva()
        PridaVex.My.MyProject.Forms.FrmMainPan.MisuraInt()      ' la finestra principale rifà prog quando nasce
        prog.descr = "Prova"
        prog.clima.Sigla = "MI"
        prog.condInt.Calcola()
        For Each strati In {({"MUR"}), ({"MUR", "ISO"})}
            Dim p As New ClsParetePan(prog.clima) With {.descr = "Parete " & strati.Length}
            For Each cat As String In strati
                p.materiali.Add(ApriMateriale(cat, If(cat = "MUR", 1, 3), conn, If(cat = "MUR", "10355", "10351"))(0))
            Next
            p.CalcMassaSup()
            p.CalcU()
            p.CalcF()
            prog.pareti.Add(p)
        Next
    End Sub

    ''' <summary>
    ''' La relazione del progetto con le sole parti 1 (strati) e 3 (condizioni): la prima sezione
    ''' del documento ha i dati e il riassunto, poi una sezione per parete, ciascuna con i soli titoli
    ''' chiesti; il PDF ha tante pagine quante ne dicono l'anteprima e l'intestazione.
    ''' </summary>
    <Fact>
    Public Sub RelazioneDelProgettoConLePartiScelte()
        ProgettoDiProva()
        Dim sel As New FrmSelRel With {.IDpar = 0}
        For Each chk In {sel.chkTrasm, sel.chkCondSup, sel.chkCondInt, sel.chkAsciug, sel.chkTempest}
            chk.Checked = False
        Next
        Gestore(sel, "BtnOK_Click", sel.btnOK, EventArgs.Empty)
        Dim rel As FrmRtfRep = PridaVex.My.MyProject.Forms.FrmRtfRep
        Gestore(rel, "FrmRtfRep_Activated", rel, EventArgs.Empty)
        Dim doc As Document = rel.view.Document
        Assert.Equal(3, doc.Sections.Count)
        For i As Integer = 1 To 2
            Dim titoli = doc.Sections(i).Elements.OfType(Of Paragraph).Where(Function(x) x.Style.StartsWith("Heading")).Select(Function(x) x.Style & " " & TestoDi(x))
            Assert.Equal({"Heading1 Struttura " & i & ": Parete " & i, "Heading2 Descrizione struttura", "Heading2 Condizioni esterne e interne"}, titoli)
        Next
        Dim pdf As New PdfDocumentRenderer With {.Document = doc.Clone}
        pdf.RenderDocument()
        Dim pagine As Integer = pdf.PdfDocument.PageCount
        Assert.Equal("/ " & pagine, rel.lblPagTot.Text)
        Assert.Contains(" di " & pagine, DdlWriterTesto(doc))
        rel.Dispose()
        sel.Dispose()
    End Sub

    Private Shared Function TestoDi(p As Paragraph) As String
        Return String.Concat(p.Elements.OfType(Of Text).Select(Function(t) t.Content))
    End Function

    Private Shared Function DdlWriterTesto(doc As Document) As String
        Return MigraDoc.DocumentObjectModel.IO.DdlWriter.WriteToString(doc)
    End Function

    Private Shared Sub Gestore(frm As Form, nome As String, ParamArray argomenti() As Object)
        frm.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, argomenti)
    End Sub
End Class
