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
        Consegna(bmp, pic, file)
    End Sub

    ''' <summary>
    ''' Sulla sezione appena disegnata da GraficoUrsa (stessi margini, scala 1) segna le interfacce
    ''' interne con il loro numero in VAP.interfacce: rosse e spesse quelle con condensa.
    ''' </summary>
    Public Sub GrafInterf(pic As PictureBox, VAP As ClsGlaser, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer)
        Dim xs() As Double = Bordi(VAP.Parete, pic.Image.Width, m1, m3)
        Dim h As Integer = pic.Image.Height
        Using g As Graphics = Graphics.FromImage(pic.Image), f As New Font("Arial", 7), rossa As New Pen(Color.Red, 3)
            For k As Integer = 1 To VAP.interfacce.Count - 2
                Dim e As ClsInterfaccia = VAP.interfacce(k)
                Dim x As Single = Posizione(xs, e.Pos)
                g.DrawLine(If(e.bCond, rossa, Pens.Black), x, m2, x, h - m4)
                g.DrawString(k.ToString, f, If(e.bCond, Brushes.Red, Brushes.Black), x - g.MeasureString(k.ToString, f).Width / 2, h - m4)
            Next
        End Using
        pic.Invalidate()
    End Sub

    ''' <summary>Vela di azzurro lo strato bagnato (da 1) sulla sezione di GraficoUrsa (scala 1).</summary>
    Public Sub GrafBagnato(pic As PictureBox, parete As ClsParetePan, indBagnato As Integer, m1 As Integer, m2 As Integer, m3 As Integer, m4 As Integer)
        Dim xs() As Double = Bordi(parete, pic.Image.Width, m1, m3)
        Using g As Graphics = Graphics.FromImage(pic.Image), b As New SolidBrush(Color.FromArgb(110, Color.DodgerBlue))
            g.FillRectangle(b, CSng(xs(indBagnato - 1)), m2, CSng(xs(indBagnato) - xs(indBagnato - 1)), pic.Image.Height - m2 - m4)
        End Using
        pic.Invalidate()
    End Sub

    ''' <summary>
    ''' Diagramma di Glaser del mese di calendario mese (dopo CalcCond): pressione di saturazione
    ''' (rossa) e di vapore (blu) alle interfacce, sugli strati disposti come in GraficoUrsa con
    ''' scala 1; un punto dove si forma o evapora condensa.
    ''' </summary>
    Public Sub GrafGlaser(mese As Integer, pic As PictureBox, VAP As ClsGlaser, file As String, w As Integer, h As Integer)
        If pic IsNot Nothing Then
            w = pic.ClientSize.Width
            h = pic.ClientSize.Height
        End If
        Dim m As Integer = (mese + 2) Mod 12 + 1
        Const m1 As Integer = 45, m2 As Integer = 16, m3 As Integer = 15, m4 As Integer = 32
        Dim xs() As Double = Bordi(VAP.Parete, w, m1, m3)
        Dim yMax As Double = 500 * Math.Ceiling(VAP.interfacce.Max(Function(e) Math.Max(e.P(m), e.Ps(m))) / 500)
        Dim Y = Function(v As Double) CSng(h - m4 - (h - m2 - m4) * v / yMax)
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 7), pr As New Pen(Color.Red, 2), pb As New Pen(Color.Blue, 2)
            g.Clear(Color.White)
            For j As Integer = 1 To VAP.Parete.materiali.Count
                Using b As New SolidBrush(Color.FromArgb(70, ColoreUrsa(VAP.Parete.materiali(j - 1).cat)))
                    g.FillRectangle(b, CSng(xs(j - 1)), m2, CSng(xs(j) - xs(j - 1)), h - m2 - m4)
                End Using
                g.DrawString(j.ToString, f, Brushes.Black, CSng((xs(j - 1) + xs(j)) / 2 - 3), 2)
            Next
            For v As Double = 0 To yMax Step If(yMax > 3000, 1000, 500)
                g.DrawLine(Pens.LightGray, m1, Y(v), w - m3, Y(v))
                g.DrawString(v.ToString("0"), f, Brushes.Black, m1 - 4 - g.MeasureString(v.ToString("0"), f).Width, Y(v) - 6)
            Next
            g.DrawString("Pa", f, Brushes.Black, 4, 2)
            Dim ptS, ptP As New List(Of PointF)
            For k As Integer = 0 To VAP.interfacce.Count - 1
                Dim e As ClsInterfaccia = VAP.interfacce(k)
                Dim x As Single = Posizione(xs, e.Pos)
                g.DrawLine(Pens.Gray, x, m2, x, h - m4)
                ptS.Add(New PointF(x, Y(e.Ps(m))))
                ptP.Add(New PointF(x, Y(e.P(m))))
                If e.Gc(m) <> 0 Then g.FillEllipse(Brushes.Blue, x - 4, Y(e.P(m)) - 4, 8, 8)
                If k > 0 And k < VAP.interfacce.Count - 1 Then g.DrawString(k.ToString, f, Brushes.Gray, x - 3, h - m4)
            Next
            g.DrawLines(pr, ptS.ToArray)
            g.DrawLines(pb, ptP.ToArray)
            g.DrawString("pressione di saturazione", f, Brushes.Red, m1, h - 14)
            g.DrawString("pressione di vapore", f, Brushes.Blue, m1 + 150, h - 14)
            g.DrawString("est.", f, Brushes.Black, m1, h - m4)
            g.DrawString("int.", f, Brushes.Black, w - m3 - 15, h - m4)
        End Using
        Consegna(bmp, pic, file)
    End Sub

    ''' <summary>
    ''' Condensa accumulata [g/m²] da inizio ottobre a fine settembre (Ma(0..12)) sulle interfacce con
    ''' condensa, con il limite MaLim quando il grafico lo raggiunge.
    ''' </summary>
    Public Sub GraficoCond(pic As PictureBox, VAP As ClsGlaser, file As String, w As Integer, h As Integer)
        If pic IsNot Nothing Then
            w = pic.ClientSize.Width
            h = pic.ClientSize.Height
        End If
        Const m1 As Integer = 45, m2 As Integer = 16, m3 As Integer = 90, m4 As Integer = 20
        Dim yMax As Double = 100 * Math.Ceiling(Math.Max(1000 * VAP.MaMax, 1) / 100)
        Dim Y = Function(v As Double) CSng(h - m4 - (h - m2 - m4) * v / yMax)
        Dim dx As Single = CSng((w - m1 - m3) / 12)
        Dim colori() As Color = {Color.Blue, Color.Green, Color.Magenta, Color.DarkOrange, Color.Black}
        Dim bmp As New Bitmap(w, h)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font("Arial", 7), limite As New Pen(Color.Red, 2)
            g.Clear(Color.White)
            For i As Integer = 0 To 5
                g.DrawLine(Pens.LightGray, m1, Y(i * yMax / 5), m1 + 12 * dx, Y(i * yMax / 5))
                g.DrawString((i * yMax / 5).ToString("0"), f, Brushes.Black, 4, Y(i * yMax / 5) - 6)
            Next
            For m As Integer = 1 To 12
                g.DrawLine(Pens.LightGray, m1 + m * dx, m2, m1 + m * dx, h - m4)
                g.DrawString(Mese(ClsGlaser.MeseCal(m)).Substring(0, 3), f, Brushes.Black, m1 + (m - 0.5F) * dx - 8, h - m4 + 2)
            Next
            g.DrawString("g/m²", f, Brushes.Black, 4, 2)
            If 1000 * MaLim <= yMax Then g.DrawLine(limite, m1, Y(1000 * MaLim), m1 + 12 * dx, Y(1000 * MaLim))
            Dim nc As Integer = 0
            For k As Integer = 0 To VAP.interfacce.Count - 1
                Dim e As ClsInterfaccia = VAP.interfacce(k)
                If Not e.bCond Then Continue For
                Using pen As New Pen(colori(nc Mod colori.Length), 2)
                    g.DrawLines(pen, Enumerable.Range(0, 13).Select(Function(i) New PointF(m1 + i * dx, Y(1000 * e.Ma(i)))).ToArray)
                    g.DrawLine(pen, w - m3 + 8, m2 + 6 + 14 * nc, w - m3 + 25, m2 + 6 + 14 * nc)
                    g.DrawString("Interfaccia " & k, f, Brushes.Black, w - m3 + 28, m2 + 14 * nc)
                End Using
                nc += 1
            Next
        End Using
        Consegna(bmp, pic, file)
    End Sub

    ' Ascisse dei bordi degli strati come in GraficoUrsa con scala 1.
    Private Function Bordi(parete As ClsParetePan, w As Integer, m1 As Integer, m3 As Integer) As Double()
        Dim n As Integer = parete.materiali.Count
        Dim D As Double = parete.materiali.Sum(Function(m) m.Spess)
        Dim xs(n) As Double
        xs(0) = m1
        For j As Integer = 1 To n
            xs(j) = xs(j - 1) + (w - m1 - m3) * (If(D > 0, parete.materiali(j - 1).Spess / D, 0) + 1 / n) / 2
        Next
        Return xs
    End Function

    ' Ascissa di un'interfaccia dalla sua posizione contata in strati (ClsInterfaccia.Pos).
    Private Function Posizione(xs() As Double, pos As Double) As Single
        Dim j As Integer = Math.Min(Int(pos), xs.Length - 2)
        Return CSng(xs(j) + (pos - j) * (xs(j + 1) - xs(j)))
    End Function

    ''' <summary>
    ''' Salva un'immagine attraverso un FileStream, che come File accetta i percorsi con "\"
    ''' (MONO_IOMAP); Image.Save passa il percorso a GDI+, che sotto Mono non lo converte.
    ''' libgdiplus non scrive la risoluzione nel file, e la relazione porrebbe l'immagine a 72 dpi:
    ''' la si scrive qui (densità JFIF o blocco pHYs del PNG), 96 dpi se l'immagine non ne ha.
    ''' </summary>
    Public Sub SalvaImmagine(img As Image, file As String, formato As ImageFormat)
        Dim dpi As Integer = If(img.HorizontalResolution > 0, CInt(img.HorizontalResolution), 96)
        Dim b As New List(Of Byte)
        Using ms As New IO.MemoryStream
            img.Save(ms, formato)
            b.AddRange(ms.ToArray)
        End Using
        Dim dpiBE() As Byte = {CByte(dpi >> 8), CByte(dpi And 255)}
        If formato.Equals(ImageFormat.Jpeg) AndAlso Text.Encoding.ASCII.GetString(b.ToArray, 6, 5) = "JFIF" & vbNullChar AndAlso b(13) = 0 Then
            ' unità 1 = punti per pollice, poi densità orizzontale e verticale
            b(13) = 1
            b.RemoveRange(14, 4)
            b.InsertRange(14, dpiBE.Concat(dpiBE))
        ElseIf formato.Equals(ImageFormat.Png) AndAlso Not Text.Encoding.ASCII.GetString(b.ToArray).Contains("pHYs") Then
            ' dopo IHDR (8 + 25 byte): punti per metro in x e y, unità 1 = metro, CRC del tipo e dei dati
            Dim ppm() As Byte = BitConverter.GetBytes(CUInt(Math.Round(dpi / 0.0254))).Reverse.ToArray
            Dim blocco As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("pHYs").Concat(ppm).Concat(ppm).Concat({CByte(1)}))
            Dim crc As UInteger = &HFFFFFFFFUI
            For Each x As Byte In blocco
                crc = crc Xor x
                For k As Integer = 1 To 8
                    crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
                Next
            Next
            blocco.AddRange(BitConverter.GetBytes(Not crc).Reverse)
            b.InsertRange(33, BitConverter.GetBytes(9).Reverse.Concat(blocco))
        End If
        IO.File.WriteAllBytes(file, b.ToArray)
    End Sub

    ' Il disegno finito va nella PictureBox o, senza, in un file JPEG.
    Private Sub Consegna(bmp As Bitmap, pic As PictureBox, file As String)
        If pic Is Nothing Then
            SalvaImmagine(bmp, file, ImageFormat.Jpeg)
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
        Consegna(bmp, pic, file)
    End Sub

End Module
