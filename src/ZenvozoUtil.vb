''' <summary>
''' A stateless bag of Shared helpers: conversions between hour-of-year and dates on a fixed 365-day
''' calendar, lookups from codes or indices to Italian labels, text escaping and keystroke filters,
''' psychrometric and interpolation formulas, a least-squares fit and complex-number arithmetic. No
''' fields are kept, so calls can come in any order. The only internal chains are that the date
''' conversion relies on GiorniMese, the regression hands its normal equations to the private
''' Cholesky solver, and the 2x2 matrix product is built from ProdCompl.
''' </summary>
Public NotInheritable Class ZenvozoUtil
    ' utilità varie di conversione e stringa di tipo funzione
    '---------------------------------------------------------------------------
    ' funzione temperatura di comfort (legge ISO7730)
    ' input in C; output in C
    Public Shared Function Tcomfort(ByVal Te As Double) As Double
        ' Linear in the outdoor temperature; for example Te = 30 gives 18.8 + 9.9 = 28.7.
        Tcomfort = 18.8 + 0.33 * Te
    End Function

    '---------------------------------------------------------------------------
    ' funzioni di conversione Data --> Ora e vv
    Public Shared Function OraToData(ByVal ore As Integer) As DateTime
        Dim sumOre As Integer
        Dim mese As Integer
        Dim meseData As Integer
        Dim giorno As Integer
        Dim ora As Integer

        sumOre = 0
        mese = 0
        If ore = 0 Or ore = 8760 Then mese = 0
        ' Adds whole months until the running total passes the requested hour, so mese ends one
        ' past the month that holds it. For example, ore = 750 stops at February with sumOre =
        ' 1416, because January alone gives 744, which is not above 750.
        Do While sumOre <= ore
            mese = mese + 1
            sumOre = sumOre + GiorniMese(mese) * 24
        Loop

        meseData = mese
        ' Steps back to the hours before the found month. With ore = 750 this gives 744, so giorno
        ' = 6 \ 24 + 1 = 1 and ora = 6, which is 1 February 06:00.
        sumOre = sumOre - GiorniMese(mese) * 24
        giorno = (ore - sumOre) \ 24 + 1
        ora = ore - sumOre - (giorno - 1) * 24
        ' For ore = 8760 the loop runs past December into mese = 13, which GiorniMese treats as 31
        ' days; giorno = 1 and ora = 0 result, and this line wraps the month to January, so the
        ' end of the year maps back to its start.
        If ore = 8760 Then meseData = 1

        ' The year is a fixed literal chosen to have a 28-day February, matching GiorniMese.
        ' Inputs above 8760 or negative produce an invalid day or hour, and the DateTime
        ' constructor throws.
        OraToData = New DateTime(2015, meseData, giorno, ora, 0, 0)

    End Function
    Public Shared Function DataToOra(ByVal dt As DateTime) As Integer
        ' Inverse of OraToData, with hour 0 at 1 January 00:00. For example, 1 February 06:00 has
        ' DayOfYear 32, giving 31 * 24 + 6 = 750.
        DataToOra = (dt.DayOfYear - 1) * 24 + dt.Hour
    End Function
    '---------------------------------------------------------------------------
    ' funzione massimo e minimo valore di un vettore monodimensionale
    Public Shared Function ValoreMassimo(ByRef vett() As Double) As Double
        Dim i As Integer

        ' A missing array yields 0. An empty but non-null array has no element 0, so the read
        ' below throws.
        If vett Is Nothing Then
            ValoreMassimo = 0
            Exit Function
        End If
        ValoreMassimo = vett(0)
        For i = 1 To vett.GetLength(0) - 1
            If ValoreMassimo < vett(i) Then ValoreMassimo = vett(i)
        Next
    End Function
    Public Shared Function ValoreMinimo(ByRef vett() As Double) As Double
        Dim i As Integer

        ' Same edge cases as ValoreMassimo: Nothing gives 0, and an empty array throws on vett(0).
        If vett Is Nothing Then
            ValoreMinimo = 0
            Exit Function
        End If
        ValoreMinimo = vett(0)
        For i = 1 To vett.GetLength(0) - 1
            If ValoreMinimo > vett(i) Then ValoreMinimo = vett(i)
        Next
    End Function
    '--------------------------------------------------------------------
    ' funzione giorni mese
    Public Shared Function GiorniMese(ByVal index As Integer) As Integer
        ' Any index outside 1..12 falls to 31 days; OraToData relies on this when its loop reaches
        ' month 13.
        Select Case index
            Case 2
                Return 28
            Case 4, 6, 9, 11
                Return 30
            Case Else
                Return 31
        End Select
    End Function
    Public Shared Function NomeCatPonti(ByVal sigla As String) As String
        ' Any code not listed here returns an empty string.
        Select Case sigla
            Case "B"
                Return "Balcone"
            Case "C"
                Return "Angolo"
            Case "Ca"
                Return "Angolo convessi"
            Case "Cb"
                Return "Angolo concavi"
            Case "IF"
                Return "Solaio interpiano"
            Case "NF"
                Return "Solaio sotto ambiente non riscaldato"
            Case "P"
                Return "Pilastro"
            Case "PP"
                Return "Piano pilotis"
            Case "R"
                Return "Copertura"
            Case "SF"
                Return "Solaio su ambiente non riscaldato"
            Case "S"
                Return "Cambiamento di spessore o materiale"
            Case "W"
                Return "Serramento"
            Case "IW"
                Return "Parete interna"
            Case "GF"
                Return "Controterra"
            Case "NO"
                Return "Elementi non omogenei"
            Case Else
                Return ""
        End Select
    End Function
    '--------------------------------------------------------------------
    ' trasforma i caratteri <,> e & in formato XML
    Public Shared Function EntitXml(ByVal str As String) As String
        If str Is Nothing Then
            Return ""
        End If

        ' The ampersand is escaped first so that the ampersands introduced by the &lt; and &gt;
        ' entities are not escaped again. For example, "a<b&c" becomes "a&lt;b&amp;c".
        str = Replace(str, "&", "&amp;")
        str = Replace(str, "<", "&lt;")
        str = Replace(str, ">", "&gt;")
        Return str
    End Function
    '--------------------------------------------------------------------
    ' trasforma le virgole in punti
    Public Shared Function VirgPunto(ByVal str As String) As String
        If str Is Nothing Then
            Return ""
        End If

        ' Turns a decimal comma into a dot, so "1,5" becomes "1.5".
        Return Replace(str, ",", ".")
    End Function
    '--------------------------------------------------------------------
    ' valida un carattere che permette di immettere numeri interi positivi
    Public Shared Function InteriPos(ByVal car As Char) As Char
        ' Only letters and punctuation are replaced, with a beep. The minus sign counts as
        ' punctuation, so it is rejected here, while digits, symbols such as '+', spaces and
        ' control keys pass unchanged.
        If Char.IsLetter(car) Or Char.IsPunctuation(car) Then
            car = ""
            System.Console.Beep()
        End If
        Return car
    End Function
    ' valida un carattere che permette di immettere numeri interi relativi
    Public Shared Function Interi(ByVal car As Char) As Char
        ' Identical to InteriPos except that '-' is let through, so negative numbers can be typed.
        If (Char.IsLetter(car) Or Char.IsPunctuation(car)) AndAlso car <> "-" Then
            car = ""
            System.Console.Beep()
        End If
        Return car
    End Function
    ' valida un carattere che permette di immettere numeri reali relativi
    Public Shared Function Reali(ByVal car As Char) As Char
        ' Letters are replaced with a beep. Any other punctuation except '-' is turned into '.',
        ' so typing ',' enters a decimal point.
        If Char.IsLetter(car) Then
            car = ""
            System.Console.Beep()
        ElseIf Char.IsPunctuation(car) AndAlso car <> "-" Then
            car = "."
        End If
        Return car
    End Function
    '--------------------------------------------------------------------
    ' trasforma i caratteri apice in formato SQL
    Public Shared Function Apo2(ByVal str As String) As String
        If str Is Nothing Then
            Return ""
        End If

        ' Doubles each single quote so the text can sit inside a quoted SQL literal; "l'aria"
        ' becomes "l''aria".
        Return Replace(str, "'", "''")
    End Function
    '--------------------------------------------------------------------
    ' Regressione lineare multipla
    Public Shared Sub Regr(ByRef Y() As Double, ByRef X(,) As Double, ByRef be() As Double)
        ' Any runtime error from here on is skipped, and execution continues with the next
        ' statement instead of raising to the caller.
        On Error Resume Next

        ' dichiara le variabili
        Dim ne, nv, n, i, j As Integer
        Dim A(,) As Double, p() As Double

        ' dimensiona le matrici
        ne = UBound(Y)
        ' Arrays are used 1-based: rows 1..ne of Y and X are observations, columns 1..nv of X are
        ' regressors, and index 0 is never read. be must already be sized to nv, since its upper
        ' bound sets the number of coefficients.
        nv = UBound(be)
        ReDim p(nv)
        ReDim A(nv, nv)

        ' mette a zero le matrici
        For i = 1 To nv : p(i) = 0
            ' Builds p = X transposed times Y, the right-hand side of the normal equations.
            For n = 1 To ne : p(i) = p(i) + X(n, i) * Y(n) : Next n
        Next i
        For i = 1 To nv
            ' Only the lower triangle of A = X transposed times X is computed, and it is mirrored
            ' into the upper triangle, since the matrix is symmetric.
            For j = 1 To i
                A(i, j) = 0
                For n = 1 To ne : A(i, j) = A(i, j) + X(n, i) * X(n, j) : Next n
                A(j, i) = A(i, j)
            Next j
        Next i
        ' Solves A * be = p in place into be, giving the least-squares coefficients.
        Chol(A, p, be)

    End Sub
    '--------------------------------------------------------------------
    ' funzione giorno settimana
    Public Shared Function GiornoSett(ByVal Index As Integer) As String
        Select Case Index
            Case 1
                Return "lu"
            Case 2
                Return "ma"
            Case 3
                Return "me"
            Case 4
                Return "gio"
            Case 5
                Return "ve"
            Case 6
                Return "sa"
            Case 0
                Return "do"
            Case Else
                Return ""
        End Select
    End Function
    '--------------------------------------------------------------------
    ' funzione mese
    Public Shared Function Mese(ByVal Index As Integer) As String
        Select Case Index
            Case 1
                Return "gennaio"
            Case 2
                Return "febbraio"
            Case 3
                Return "marzo"
            Case 4
                Return "aprile"
            Case 5
                Return "maggio"
            Case 6
                Return "giugno"
            Case 7
                Return "luglio"
            Case 8
                Return "agosto"
            Case 9
                Return "settembre"
            Case 10
                Return "ottobre"
            Case 11
                Return "novembre"
            Case 12
                Return "dicembre"
            Case Else
                Return ""
        End Select
    End Function
    '--------------------------------------------------------------------
    ' funzione orientamento
    Public Shared Function Orient(ByVal Index As Integer, ByVal bSigla As Byte) As String
        Select Case Index
            Case 0
                If bSigla = 1 Then
                    Return "Orizz."
                Else
                    Return "Orizzontale"
                End If
            Case 1
                If bSigla = 1 Then
                    Return "S"
                Else
                    Return "Sud"
                End If
            Case 2
                If bSigla = 1 Then
                    Return "SE"
                Else
                    Return "Sud-Est"
                End If
            Case 3
                If bSigla = 1 Then
                    Return "E"
                Else
                    Return "Est"
                End If
            Case 4
                If bSigla = 1 Then
                    Return "NE"
                Else
                    Return "Nord-Est"
                End If
            Case 5
                If bSigla = 1 Then
                    Return "N"
                Else
                    Return "Nord"
                End If
            Case 6
                If bSigla = 1 Then
                    Return "NO"
                Else
                    Return "Nord-Ovest"
                End If
            Case 7
                If bSigla = 1 Then
                    Return "O"
                Else
                    Return "Ovest"
                End If
            Case 8
                If bSigla = 1 Then
                    Return "SO"
                Else
                    Return "Sud-Ovest"
                End If
            Case 9
                If bSigla = 1 Then
                    Return "Diff"
                Else
                    Return "Diffusa"
                End If
            Case Else
                Return ""
        End Select
    End Function
    '---------------------------------------------------------------------------
    ' routine uso interno
    ' funzioni troncate (a meno di gruppi e righe) dalla libreria OBX
    Private Shared Sub Chol(ByRef A(,) As Double, ByRef Y() As Double, ByRef X() As Double)

        ' routine che risolve una matrice simmetrica con il metodo di Choleski
        ' dichiara e dimensiona le variabili
        On Error Resume Next

        ' A is read only on and below its diagonal, entries 1..n. X receives the solution, and its
        ' upper bound must be at least that of Y.
        Dim n As Integer, i, j, m As Integer
        Dim L(,) As Double, s As Double
        n = UBound(Y)
        ReDim L(n, n)

        ' calcola la matrice L
        For j = 1 To n
            s = 0
            For m = 1 To j - 1 : s = s + L(j, m) ^ 2 : Next m
            ' This needs A to be positive definite. Otherwise the square root or the divisions
            ' give NaN or infinite values, because Double arithmetic does not throw.
            L(j, j) = Math.Sqrt(A(j, j) - s)
            For i = j + 1 To n
                s = 0
                For m = 1 To j - 1 : s = s + L(j, m) * L(i, m) : Next m
                ' Worked case: A = [[4,2],[2,3]] gives L11 = 2, L21 = 1 and L22 = sqrt(3 - 1) =
                ' sqrt(2).
                L(i, j) = (A(i, j) - s) / L(j, j)
            Next i
        Next j

        ' calcola y
        For j = 1 To n
            s = 0
            For m = 1 To j - 1 : s = s + L(j, m) * X(m) : Next m
            ' Forward substitution solves L z = Y, storing z in X. With the example and Y = (2,
            ' 1), z = (1, 0).
            X(j) = (Y(j) - s) / L(j, j)
        Next j

        ' calcola x
        For j = n To 1 Step -1
            s = 0
            For m = j + 1 To n : s = s + L(m, j) * X(m) : Next m
            ' Back substitution solves L transposed times x = z in place. Each X(m) with m > j is
            ' already final, while X(j) still holds z(j). The example gives x = (0.5, 0), and 4 *
            ' 0.5 = 2 and 2 * 0.5 = 1 confirm it.
            X(j) = (X(j) - s) / L(j, j)
        Next j

    End Sub

    '--------------------------------------------------------------------
    ' funzione interpolazione lineare
    Public Shared Function Interp(ByVal x As Double, ByVal x1 As Double, ByVal x2 As Double, ByVal y1 As Double, ByVal y2 As Double) As Double
        ' Coincident abscissas return y1 rather than dividing by zero.
        If x1 = x2 Then
            Interp = y1
        Else
            ' Extrapolates outside [x1, x2] as well. For example, x = 15 between (10, 1) and (20,
            ' 3) gives 1 + 5 * 2 / 10 = 2.
            Interp = y1 + (x - x1) * (y2 - y1) / (x2 - x1)
        End If
    End Function
    '--------------------------------------------------------------------
    ' funzione che dà la pressione di saturazione [Pa] a partire dalla
    ' temperatura [°C]
    Public Shared Function PressSat(ByVal theta As Double, Optional bIcaro As Byte = 0) As Double
        Dim press0 As Double
        Dim a As Double
        Dim b As Double

        ' In the default mode the water curve is used only above 0 °C, and ice constants apply at
        ' or below 0. At exactly 0 both forms give press0, since the exponent is zero.
        If bIcaro = 0 Then  '' Raccomandazioni ZENVOZO
            press0 = 610.5
            If theta > 0 Then   ' caso acqua liquida
                a = 17.269
                b = 237.3
            Else                ' caso acqua solida
                a = 21.875
                b = 265.5
            End If
        Else
            ' Any nonzero bIcaro uses one set of constants for every temperature, with no ice
            ' branch.
            press0 = 611.2
            a = 17.62
            b = 243.12
        End If

        ' Example in default mode: theta = 20 gives exp(345.38 / 257.3) = 3.828, so about 2337 Pa.
        PressSat = press0 * Math.Exp(a * theta / (b + theta))

    End Function

    Public Shared Function UmidAss(press As Double) As Double
        ' Ratio of vapour to dry air in g/kg at a total pressure of 101325 Pa. For example, 2337
        ' Pa gives about 14.7.
        UmidAss = 622 * press / (101325 - press)
    End Function

    '--------------------------------------------------------------------
    ' funzione inversa che dà la temperatura [°C] a partire dalla 
    ' pressione di saturazione [Pa]
    Public Shared Function InvPressSat(ByVal press As Double) As Double
        Dim press0 As Double
        Dim a As Double
        Dim b As Double
        Dim arg As Double

        press0 = 610.5
        a = 17.269
        b = 237.3

        ' A zero pressure would make the logarithm infinite; -b is the limit of the ice formula as
        ' the logarithm tends to minus infinity.
        If press = 0 Then  ' imposta come caso ghiaccio
            b = 265.5
            InvPressSat = -b
        Else
            arg = Math.Log(press / press0)
            ' Inverts the default-mode water curve of PressSat. For example, 2337 Pa gives arg =
            ' 1.3423 and 237.3 * 1.3423 / 15.927 = 20.0 °C. It does not invert the bIcaro mode.
            InvPressSat = b * arg / (a - arg)
            ' A negative result means the ice branch of PressSat applies, so the temperature is
            ' recomputed with the ice constants.
            If InvPressSat < 0 Then    ' correzione assumendo che sia ghiaccio
                a = 21.875
                b = 265.5
                InvPressSat = b * arg / (a - arg)
            End If
        End If

    End Function

    Public Shared Function Modulo(ByVal x As Double, ByVal y As Double) As Double
        ' Euclidean length of (x, y).
        Modulo = Math.Sqrt(x * x + y * y)
    End Function

    Public Shared Function SommaCompl(ByVal x As ClsCompl, ByVal y As ClsCompl) As ClsCompl
        SommaCompl = New ClsCompl
        SommaCompl.Re = x.Re + y.Re
        SommaCompl.Im = x.Im + y.Im
    End Function

    Public Shared Function ProdCompl(ByVal x As ClsCompl, ByVal y As ClsCompl) As ClsCompl
        ProdCompl = New ClsCompl
        ProdCompl.Re = x.Re * y.Re - x.Im * y.Im
        ProdCompl.Im = x.Re * y.Im + x.Im * y.Re
    End Function

    Public Shared Function DivCompl(ByVal x As ClsCompl, ByVal y As ClsCompl) As ClsCompl
        DivCompl = New ClsCompl
        ' Multiplies x by the conjugate of y and divides by the square of y.Modulo. A y with zero
        ' Modulo gives infinite or NaN parts.
        DivCompl.Re = (x.Re * y.Re + x.Im * y.Im) / (y.Modulo ^ 2)
        DivCompl.Im = (-x.Re * y.Im + x.Im * y.Re) / (y.Modulo ^ 2)
    End Function

    ''' <summary>
    ''' Prodotto fra matrici complesse. 
    ''' </summary>
    Public Shared Function ProdMat(A As ClsMatrCompl, B As ClsMatrCompl) As ClsMatrCompl
        ' Row-by-column product of 2x2 complex matrices, for example Z11 = A11*B11 + A12*B21. Each
        ' pair of ProdCompl calls is repeated once for the real part and once for the imaginary
        ' part.
        ProdMat = New ClsMatrCompl
        ProdMat.Z11.Re = ProdCompl(A.Z11, B.Z11).Re + ProdCompl(A.Z12, B.Z21).Re
        ProdMat.Z11.Im = ProdCompl(A.Z11, B.Z11).Im + ProdCompl(A.Z12, B.Z21).Im
        ProdMat.Z12.Re = ProdCompl(A.Z11, B.Z12).Re + ProdCompl(A.Z12, B.Z22).Re
        ProdMat.Z12.Im = ProdCompl(A.Z11, B.Z12).Im + ProdCompl(A.Z12, B.Z22).Im
        ProdMat.Z21.Re = ProdCompl(A.Z21, B.Z11).Re + ProdCompl(A.Z22, B.Z21).Re
        ProdMat.Z21.Im = ProdCompl(A.Z21, B.Z11).Im + ProdCompl(A.Z22, B.Z21).Im
        ProdMat.Z22.Re = ProdCompl(A.Z21, B.Z12).Re + ProdCompl(A.Z22, B.Z22).Re
        ProdMat.Z22.Im = ProdCompl(A.Z21, B.Z12).Im + ProdCompl(A.Z22, B.Z22).Im
    End Function

End Class
