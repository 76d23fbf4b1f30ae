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

    ''' <summary>
    ''' Giorno di progetto estivo, ore 1..24: temperatura dell'aria esterna (nero), superficiale
    ''' esterna (rosso) e attenuata dalla struttura (verde); la scala delle temperature va di 5 in 5 °C.
    ''' </summary>
    Public Sub GraficoTE(pic As PictureBox, te As ClsTempEst, file As String, w As Integer, h As Integer)
        If pic IsNot Nothing Then
            w = pic.ClientSize.Width
            h = pic.ClientSize.Height
        End If
        Const m1 As Integer = 30, m2 As Integer = 15, m3 As Integer = 10, m4 As Integer = 20
        If w <= m1 + m3 Or h <= m2 + m4 Then Exit Sub
        ' la superficie sotto e più larga, così l'aria resta visibile dove coincidono (di notte)
        Dim serie()() As Double = {te.TsupEst, te.TsupInt, prog.clima.TempOraEst}
        Dim penne() As Pen = {New Pen(Color.Red, 3), New Pen(Color.Green, 2), New Pen(Color.Black, 1)}
        Dim valori = serie.SelectMany(Function(s) s.Skip(1))
        Dim tmin As Double = 5 * Math.Floor(valori.Min / 5)
        Dim tmax As Double = Math.Max(5 * Math.Ceiling(valori.Max / 5), tmin + 5)
        Dim X = Function(ora As Double) CSng(m1 + (w - m1 - m3) * (ora - 1) / 23)
        Dim Y = Function(t As Double) CSng(h - m4 - (h - m2 - m4) * (t - tmin) / (tmax - tmin))
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 7)
            g.Clear(Color.White)
            For t As Double = tmin To tmax Step 5
                g.DrawLine(Pens.LightGray, m1, Y(t), w - m3, Y(t))
                Dim s As String = t.ToString("0")
                g.DrawString(s, f, Brushes.Black, m1 - g.MeasureString(s, f).Width - 2, Y(t) - f.Height / 2)
            Next
            For ora As Integer = 2 To 24 Step 2
                g.DrawLine(Pens.LightGray, X(ora), m2, X(ora), h - m4)
                Dim s As String = ora.ToString
                g.DrawString(s, f, Brushes.Black, X(ora) - g.MeasureString(s, f).Width / 2, h - m4 + 2)
            Next
            g.DrawRectangle(Pens.Black, m1, m2, w - m1 - m3, h - m2 - m4)
            g.DrawString("°C", f, Brushes.Black, 2, 2)
            g.DrawString("ore", f, Brushes.Black, 2, h - m4 + 2)
            For k As Integer = 0 To 2
                Dim serieK() As Double = serie(k)
                g.DrawLines(penne(k), Enumerable.Range(1, 24).Select(Function(o) New PointF(X(o), Y(serieK(o)))).ToArray)
                penne(k).Dispose()
            Next
        End Using
        If pic Is Nothing Then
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
