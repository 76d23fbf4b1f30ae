' Stand-in for MigraDoc.Rendering.Forms.DocumentPreview and its Zoom enum, which exist only in the
' Windows (GDI) build of MigraDoc that no registry here serves. The document given as DDL is
' rendered to PDF by the served MigraDoc renderer and the current page is shown as a picture made
' by pdftoppm. It also gives PDFsharp a font resolver, since the core build finds no system font
' on Linux: every family maps to DejaVu Sans.
Imports MigraDoc.DocumentObjectModel
Imports MigraDoc.DocumentObjectModel.IO
Imports PdfSharp.Fonts

Namespace Global.MigraDoc.Rendering.Forms

    Public Enum Zoom
        BestFit
        FullPage
    End Enum

    Public Class DocumentPreview
        Inherits System.Windows.Forms.Control

        Private ReadOnly pnl As New System.Windows.Forms.Panel With {.Dock = System.Windows.Forms.DockStyle.Fill, .AutoScroll = True, .BackColor = System.Drawing.Color.Gray}
        Private ReadOnly pic As New System.Windows.Forms.PictureBox With {.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom, .BackColor = System.Drawing.Color.White}
        Private doc As Document
        Private fileTmp As String
        Private nPag As Integer
        Private pag As Integer
        Private modoZoom As Zoom = Zoom.BestFit

        Shared Sub New()
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New FontDejaVu
        End Sub

        Public Sub New()
            pnl.Controls.Add(pic)
            Controls.Add(pnl)
        End Sub

        ''' <summary>The document in MigraDoc DDL; setting it renders the document anew.</summary>
        Public Property Ddl As String
            Get
                Return DdlWriter.WriteToString(doc)
            End Get
            Set(value As String)
                doc = DdlReader.DocumentFromString(value)
                Dim pdf As New PdfDocumentRenderer With {.Document = doc.Clone}
                pdf.RenderDocument()
                nPag = pdf.PdfDocument.PageCount
                If fileTmp Is Nothing Then fileTmp = System.IO.Path.Combine(System.IO.Path.GetTempPath, "anteprima" & Guid.NewGuid.ToString("N") & ".pdf")
                pdf.PdfDocument.Save(fileTmp)
                pag = 0
                Page = 1
            End Set
        End Property

        Public ReadOnly Property Document As Document
            Get
                Return doc
            End Get
        End Property

        ''' <summary>Current page, from 1.</summary>
        Public Property Page As Integer
            Get
                Return pag
            End Get
            Set(value As Integer)
                value = Math.Max(1, Math.Min(nPag, value))
                If value = pag Then Exit Property
                pag = value
                MostraPagina()
            End Set
        End Property

        Public Property Zoom As Zoom
            Get
                Return modoZoom
            End Get
            Set(value As Zoom)
                modoZoom = value
                Dimensiona()
            End Set
        End Property

        Public Sub FirstPage()
            Page = 1
        End Sub

        Public Sub LastPage()
            Page = nPag
        End Sub

        Public Sub NextPage()
            Page = pag + 1
        End Sub

        Public Sub PrevPage()
            Page = pag - 1
        End Sub

        Private Sub MostraPagina()
            Dim png As String = fileTmp & "-" & pag
            Dim p As New Process
            p.StartInfo = New ProcessStartInfo("pdftoppm", "-f " & pag & " -l " & pag & " -r 96 -png -singlefile """ & fileTmp & """ """ & png & """") With {.UseShellExecute = False}
            p.Start()
            p.WaitForExit()
            If pic.Image IsNot Nothing Then pic.Image.Dispose()
            Using s As New System.IO.FileStream(png & ".png", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                pic.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(s))
            End Using
            System.IO.File.Delete(png & ".png")
            Dimensiona()
        End Sub

        Private Sub Dimensiona()
            If pic.Image Is Nothing Then Exit Sub
            Dim w As Integer = Math.Max(1, pnl.ClientSize.Width - 20)
            Dim h As Integer = Math.Max(1, pnl.ClientSize.Height - 20)
            If modoZoom = Zoom.BestFit Then
                ' The page is taller than the panel: leave room for the vertical scroll bar.
                w = Math.Max(1, pnl.Width - 20 - System.Windows.Forms.SystemInformation.VerticalScrollBarWidth)
                h = CInt(w * pic.Image.Height / pic.Image.Width)
            Else
                w = CInt(Math.Min(w, h * pic.Image.Width / pic.Image.Height))
                h = CInt(w * pic.Image.Height / pic.Image.Width)
            End If
            pic.SetBounds(Math.Max(10, (pnl.ClientSize.Width - w) \ 2), 10, w, h)
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Dimensiona()
        End Sub
    End Class

    ''' <summary>Maps every font family to DejaVu Sans, regular, bold, italic or both.</summary>
    Friend Class FontDejaVu
        Implements IFontResolver

        Public Function ResolveTypeface(familyName As String, bold As Boolean, italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("DejaVuSans" & If(bold, "-Bold", "") & If(italic, If(bold, "Oblique", "-Oblique"), ""))
        End Function

        Public Function GetFont(faceName As String) As Byte() Implements IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class

End Namespace
