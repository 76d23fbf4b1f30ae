''' <summary>
''' Trasmittanze termiche [W/m²K] per zona climatica: Urif di riferimento degli edifici nuovi e Ulim
''' massime degli edifici esistenti riqualificati (DM 26/06/2015, Appendici A e B), Udetr massime per
''' le detrazioni fiscali (DM 26/01/2010 fino al 5 ottobre 2020, DM 06/08/2020 All. E dal 6 ottobre
''' 2020). Primo indice: periodo 0, 1; secondo: 0 coperture, 1 pareti, 2 pavimenti.
''' </summary>
Public Module ZenvozoRif
    Public Urif(1, 2) As Double
    Public Ulim(1, 2) As Double
    Public Udetr(1, 2) As Double

    ' strutture di separazione fra unità immobiliari o verso ambienti non climatizzati
    Public Const Usep As Double = 0.8

    ''' <summary>Periodi: dal 1° ottobre 2015, dal 1° gennaio 2019/2021. flag = 1: separazioni (0.8).</summary>
    Public Sub DefUrif(zc As String, flag As Integer)
        Select Case zc
            Case "A", "B" : Imposta(Urif, 0.38, 0.45, 0.46, 0.35, 0.43, 0.44)
            Case "C" : Imposta(Urif, 0.36, 0.38, 0.4, 0.33, 0.34, 0.38)
            Case "D" : Imposta(Urif, 0.3, 0.34, 0.32, 0.26, 0.29, 0.29)
            Case "E" : Imposta(Urif, 0.25, 0.3, 0.3, 0.22, 0.26, 0.26)
            Case "F" : Imposta(Urif, 0.23, 0.28, 0.28, 0.2, 0.24, 0.24)
            Case Else : Imposta(Urif, 0, 0, 0, 0, 0, 0)
        End Select
        If flag = 1 Then Imposta(Urif, Usep, Usep, Usep, Usep, Usep, Usep)
    End Sub

    ''' <summary>
    ''' Periodi: dal 1° ottobre 2015, dal 1° gennaio 2021. In Lombardia i valori del 2021 valgono
    ''' dal 1° gennaio 2016 (regolamento regionale), quindi in entrambi i periodi; l'Emilia-Romagna
    ''' anticipa gli stessi valori al 2017/2019. flag = 1: separazioni (0.8).
    ''' </summary>
    Public Sub DefUlim(zc As String, regione As String, flag As Integer)
        Select Case zc
            Case "A", "B" : Imposta(Ulim, 0.34, 0.45, 0.48, 0.32, 0.4, 0.42)
            Case "C" : Imposta(Ulim, 0.34, 0.4, 0.42, 0.32, 0.36, 0.38)
            Case "D" : Imposta(Ulim, 0.28, 0.36, 0.36, 0.26, 0.32, 0.32)
            Case "E" : Imposta(Ulim, 0.26, 0.3, 0.31, 0.24, 0.28, 0.29)
            Case "F" : Imposta(Ulim, 0.24, 0.28, 0.3, 0.22, 0.26, 0.28)
            Case Else : Imposta(Ulim, 0, 0, 0, 0, 0, 0)
        End Select
        If regione = "LOMBARDIA" Then
            For i As Integer = 0 To 2
                Ulim(0, i) = Ulim(1, i)
            Next
        End If
        If flag = 1 Then Imposta(Ulim, Usep, Usep, Usep, Usep, Usep, Usep)
    End Sub

    ''' <summary>Periodi: fino al 5 ottobre 2020, dal 6 ottobre 2020.</summary>
    Public Sub DefUdetr(zc As String)
        Select Case zc
            Case "A" : Imposta(Udetr, 0.32, 0.54, 0.6, 0.27, 0.38, 0.4)
            Case "B" : Imposta(Udetr, 0.32, 0.41, 0.46, 0.27, 0.38, 0.4)
            Case "C" : Imposta(Udetr, 0.32, 0.34, 0.4, 0.27, 0.3, 0.3)
            Case "D" : Imposta(Udetr, 0.26, 0.29, 0.34, 0.22, 0.26, 0.28)
            Case "E" : Imposta(Udetr, 0.24, 0.27, 0.3, 0.2, 0.23, 0.25)
            Case "F" : Imposta(Udetr, 0.23, 0.26, 0.28, 0.19, 0.22, 0.23)
            Case Else : Imposta(Udetr, 0, 0, 0, 0, 0, 0)
        End Select
    End Sub

    ' u(periodo, elemento): coperture, pareti, pavimenti del periodo 0, poi del periodo 1
    Private Sub Imposta(u(,) As Double, ParamArray v() As Double)
        For k As Integer = 0 To 5
            u(k \ 3, k Mod 3) = v(k)
        Next
    End Sub
End Module
