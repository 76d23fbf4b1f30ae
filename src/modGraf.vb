Imports System.Drawing.Imaging

''' <summary>
''' Disegni delle strutture e dei risultati. Con pic si disegna in pic.Image, con pic Nothing si
''' scrive un file JPEG di w × h pixel. m1..m4 sono i margini sinistro, alto, destro e basso.
''' </summary>
Module modGraf

    ''' <summary>
    ''' Sezione della struttura: gli strati da sinistra (esterno) a destra (interno). La larghezza
    ''' dello strato j di n è L·(scala·dj/D + 1/n)/(scala + 1), D lo spessore totale: con scala 100
    ''' quasi in proporzione allo spessore (una membrana resta visibile), con scala 1 metà in
    ''' proporzione e metà uguale per tutti, così ogni interfaccia si distingue. flag 1 colora gli
    ''' strati con ColoreUrsa(cat) e ne scrive il numero; flag 0 li lascia bianchi, per evidenziare
    ''' sopra uno strato (GrafBagnato).
    ''' </summary>
    Public Sub GraficoUrsa(pic As PictureBox, parete As ClsParetePan, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer, flag As Integer, file As String, w As Integer, h As Integer, scala As Integer)
        If pic IsNot Nothing Then
            w = pic.ClientSize.Width
            h = pic.ClientSize.Height
        End If
        If w <= m1 + m3 Or h <= m2 + m4 Then Exit Sub
        Dim bmp As New Bitmap(w, h)
        Dim n As Integer = parete.materiali.Count
        Dim D As Double = parete.materiali.Sum(Function(m) m.Spess)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 7)
            g.Clear(Color.White)
            Dim x As Double = m1
            For j As Integer = 1 To n
                Dim mat As ClsMateriale = parete.materiali(j - 1)
                Dim L As Double = (w - m1 - m3) * (scala * If(D > 0, mat.Spess / D, 0) + 1 / n) / (scala + 1)
                Dim r As New Rectangle(CInt(x), m2, CInt(x + L) - CInt(x), h - m2 - m4)
                Dim col As Color = If(flag = 1, ColoreUrsa(mat.cat), Color.White)
                If col = Color.Transparent Then col = Color.White
                Using b As New SolidBrush(col)
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(Pens.Black, r)
                If flag = 1 Then
                    Dim s As SizeF = g.MeasureString(j.ToString, f)
                    If s.Width <= r.Width + 2 Then g.DrawString(j.ToString, f, Brushes.Black, CSng(x + (L - s.Width) / 2), CSng(m2 - s.Height))
                End If
                x += L
            Next
            g.DrawString("est.", f, Brushes.Black, m1, h - m4)
            g.DrawString("int.", f, Brushes.Black, CSng(w - m3 - g.MeasureString("int.", f).Width), h - m4)
        End Using
        If pic Is Nothing Then
            ' Attraverso un FileStream, che come File accetta i percorsi con "\" (MONO_IOMAP).
            Using fs As New IO.FileStream(file, IO.FileMode.Create)
                bmp.Save(fs, ImageFormat.Jpeg)
            End Using
            bmp.Dispose()
        Else
            If pic.Image IsNot Nothing Then pic.Image.Dispose()
            pic.Image = bmp
        End If
    End Sub

End Module
