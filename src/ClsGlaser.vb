''' <summary>
''' Condensa interstiziale e tempo di asciugatura di una struttura con il metodo mensile di UNI EN
''' ISO 13788 (Glaser). Condizioni mensili ai due lati dalla CondSup della struttura, resistenze
''' termiche di UNI EN ISO 6946 (Rse, Rsi della struttura), resistenza al vapore di ogni strato
''' sd = μ d, o SdVar dell'umidità relativa media dello strato per un materiale con μ = -1. Gli strati
''' più esterni di uno strato d'aria fortemente ventilato non contano: lì c'è l'aria esterna.
''' Mese 1 = ottobre; interfacce(0) è la superficie esterna, l'ultima quella interna.
''' </summary>
Public Class ClsGlaser
    ''' <summary>La struttura stessa, non una copia: bCond e bGrafMese si scrivono su di essa.</summary>
    Public Parete As ClsParetePan
    Public interfacce As New List(Of ClsInterfaccia)
    Public MaMax As Double
    ''' <summary>Falso se alla fine dell'anno (settembre) resta condensa.</summary>
    Public MaAnno As Boolean = True
    ''' <summary>Mesi per asciugare lo strato bagnato; 0 = più di 10 anni.</summary>
    Public NrMesi As Integer

    ' Permeabilità al vapore dell'aria [kg/(m s Pa)] (UNI EN ISO 13788)
    Private Const Delta0 As Double = 0.0000000002
    ' Acqua iniziale dello strato bagnato [kg/m²]: la struttura non ne conosce il contenuto d'acqua,
    ' si assume questo valore.
    Private Const AcquaIniz As Double = 1
    ' I tratti fra due interfacce: lo strato e la frazione del suo spessore (metà per lo strato bagnato)
    Private ReadOnly strati As New List(Of ClsMateriale)
    Private ReadOnly fraz As New List(Of Double)
    ' Prima interfaccia a contatto con l'aria esterna: dopo gli strati esterni a quello fortemente ventilato
    Private k0 As Integer

    Public Sub New(parete As ClsParetePan)
        Me.Parete = parete
        Prepara(0)
    End Sub

    ''' <summary>
    ''' Un anno da ottobre, senza condensa all'inizio. Parete.bCond: 0 nessuna condensa, 1 condensa
    ''' che rievapora entro l'anno e resta sotto MaLim, 2 altrimenti; Parete.bGrafMese(mese di
    ''' calendario) = 1 nei mesi in cui si forma condensa.
    ''' </summary>
    Public Sub CalcCond()
        Prepara(0)
        For m As Integer = 1 To 12
            CalcMese(m)
        Next
        Esiti()
        MaAnno = interfacce.All(Function(e) e.Ma(12) = 0)
        If MaMax = 0 Then
            Parete.bCond = 0
        ElseIf MaAnno And MaMax < MaLim Then
            Parete.bCond = 1
        Else
            Parete.bCond = 2
        End If
        For m As Integer = 1 To 12
            Dim mm As Integer = m
            Parete.bGrafMese(MeseCal(m)) = If(interfacce.Any(Function(e) e.Gc(mm) > 0), 1, 0)
        Next
    End Sub

    ''' <summary>
    ''' Tempo di asciugatura dello strato Parete.indBagnato: a inizio ottobre l'acqua sta a metà dello
    ''' strato, su un'interfaccia in più (indice indBagnato) alla pressione di saturazione finché è
    ''' bagnata; si procede mese per mese finché nessuna interfaccia ha più acqua (NrMesi) o per
    ''' dieci anni (NrMesi = 0).
    ''' </summary>
    Public Sub CalcTempoAsciug()
        Prepara(Parete.indBagnato)
        interfacce(Parete.indBagnato).Ma(0) = AcquaIniz
        NrMesi = 0
        For m As Integer = 1 To 120
            Dim mm As Integer = m
            CalcMese(m)
            If interfacce.All(Function(e) e.Ma(mm) = 0) Then
                NrMesi = m
                Exit For
            End If
        Next
        Esiti()
    End Sub

    ''' <summary>Mese di calendario del mese di calcolo m (1 = ottobre).</summary>
    Friend Shared Function MeseCal(m As Integer) As Integer
        Return (m + 8) Mod 12 + 1
    End Function

    ' Interfacce nuove e condizioni aggiornate; con bagnato > 0 quello strato (da 1) è diviso a metà.
    Private Sub Prepara(bagnato As Integer)
        Parete.CondSup.Calcola(Parete.BsupE)
        strati.Clear()
        fraz.Clear()
        k0 = 0
        For j As Integer = 1 To Parete.materiali.Count
            Dim n As Integer = If(j = bagnato, 2, 1)
            For i As Integer = 1 To n
                strati.Add(Parete.materiali(j - 1))
                fraz.Add(1 / n)
                If j < Parete.Bvent Then k0 += 1
            Next
        Next
        interfacce.Clear()
        interfacce.Add(New ClsInterfaccia)
        For j As Integer = 0 To strati.Count - 1
            interfacce.Add(New ClsInterfaccia With {.Pos = interfacce(j).Pos + fraz(j)})
        Next
        MaMax = 0
        MaAnno = True
    End Sub

    ' Il mese m: temperature e pressioni di saturazione alle interfacce, pressioni di vapore e condensa
    ' formata o evaporata nelle interfacce di condensa.
    Private Sub CalcMese(m As Integer)
        Dim mc As Integer = MeseCal(m)
        Dim c As ClsCondSup = Parete.CondSup
        Dim n As Integer = strati.Count
        Dim rc(n), x(n), ps(n), p(n), phi(n) As Double
        Dim piano(n) As Boolean
        Dim acqua(n), g(n) As Double
        For k As Integer = 0 To n
            acqua(k) = interfacce(k).Ma(m - 1)
        Next
        ' Resistenze termiche dall'aria esterna; Rse solo senza strato fortemente ventilato.
        rc(k0) = If(Parete.Bvent = 0, Parete.Rse, 0)
        For k As Integer = k0 + 1 To n
            Dim mat As ClsMateriale = strati(k - 1)
            rc(k) = rc(k - 1) + fraz(k - 1) * If(mat.cat = "INA" And mat.Vent = 1, mat.resDebVent, mat.Res)
        Next
        For k As Integer = 0 To n
            ps(k) = PressSat(c.Te(mc) + (c.Ti(mc) - c.Te(mc)) * rc(k) / (rc(n) + Parete.Rsi))
        Next
        ' sd di uno strato con μ = -1: dalla media delle umidità relative interna ed esterna, poi da
        ' quella sulle due facce dello strato con le pressioni trovate.
        For j As Integer = 0 To n
            phi(j) = (c.URi(mc) + c.URe(mc)) / 2
        Next
        For it As Integer = 1 To If(strati.Any(Function(s) s.Mu = -1), 4, 1)
            For k As Integer = k0 + 1 To n
                Dim mat As ClsMateriale = strati(k - 1)
                x(k) = x(k - 1) + fraz(k - 1) * If(mat.Mu = -1, mat.SdVar(phi(k - 1)), mat.Mu * mat.Spess)
            Next
            Pressioni(x, ps, p, piano, c.Pe(mc), c.Pi(mc), acqua)
            For k As Integer = 1 To n
                phi(k - 1) = Math.Min(1, (p(k - 1) / ps(k - 1) + p(k) / ps(k)) / 2)
            Next
        Next
        ' Nelle interfacce di condensa g = δ0 (flusso entrante dall'interno - uscente verso l'esterno).
        ' Se un'interfaccia asciuga entro il mese (dopo t1 giorni), i flussi valgono fin lì; poi le
        ' pressioni si ricalcolano senza quel piano per i giorni che restano. Gc dell'interfaccia che
        ' asciuga è il suo flusso per il resto del mese, come se continuasse.
        Dim giorni As Integer = GiorniMese(mc)
        For k As Integer = 0 To n
            interfacce(k).P(m) = p(k)
            interfacce(k).Ps(m) = ps(k)
        Next
        Dim t As Double = 0
        Do
            Dim dt As Double = giorni - t
            For k As Integer = 0 To n
                g(k) = If(piano(k), Delta0 * 86400 * (Pend(x, p, k, k + 1) - Pend(x, p, k - 1, k)), 0)
                If g(k) < 0 Then dt = Math.Min(dt, acqua(k) / -g(k))
            Next
            For k As Integer = 0 To n
                Dim e As ClsInterfaccia = interfacce(k)
                If g(k) < 0 AndAlso acqua(k) / -g(k) <= dt Then
                    e.Gc(m) += g(k) * (giorni - t)
                    e.t1 = t + dt
                    acqua(k) = 0
                Else
                    e.Gc(m) += g(k) * dt
                    acqua(k) += g(k) * dt
                End If
                e.Ma(m) = acqua(k)
            Next
            t += dt
            If t >= giorni Then Exit Do
            Pressioni(x, ps, p, piano, c.Pe(mc), c.Pi(mc), acqua)
        Loop
    End Sub

    ''' <summary>
    ''' Pressioni di vapore: fissate pe sulla prima interfaccia all'aria esterna, pi sulla superficie
    ''' interna e la pressione di saturazione dove resta acqua (acqua > 0). Fra due punti fissati
    ''' la pressione è la spezzata più alta che non supera la pressione di saturazione, cioè
    ''' l'inviluppo convesso inferiore dei punti (sd, psat): i suoi vertici sono i piani di condensa.
    ''' </summary>
    Private Sub Pressioni(x() As Double, ps() As Double, p() As Double, piano() As Boolean, pe As Double, pi As Double, acqua() As Double)
        Dim n As Integer = x.Length - 1
        Dim y() As Double = CType(ps.Clone(), Double())
        y(k0) = pe
        y(n) = pi
        For k As Integer = 0 To n
            p(k) = pe
            piano(k) = False
        Next
        Dim h As New List(Of Integer) From {k0}
        For k As Integer = k0 + 1 To n
            ' Toglie l'ultimo punto finché non sta sotto la corda dal penultimo a k.
            Do While h.Count >= 2 AndAlso (x(h(h.Count - 1)) - x(h(h.Count - 2))) * (y(k) - y(h(h.Count - 2))) _
                    <= (y(h(h.Count - 1)) - y(h(h.Count - 2))) * (x(k) - x(h(h.Count - 2)))
                h.RemoveAt(h.Count - 1)
            Loop
            h.Add(k)
            If k = n OrElse acqua(k) > 0 Then
                For i As Integer = 1 To h.Count - 1
                    For kk As Integer = h(i - 1) + 1 To h(i) - 1
                        p(kk) = Interp(x(kk), x(h(i - 1)), x(h(i)), y(h(i - 1)), y(h(i)))
                    Next
                    p(h(i)) = y(h(i))
                    piano(h(i)) = h(i) < n
                Next
                h = New List(Of Integer) From {k}
            End If
        Next
    End Sub

    Private Shared Function Pend(x() As Double, p() As Double, a As Integer, b As Integer) As Double
        Return If(x(b) > x(a), (p(b) - p(a)) / (x(b) - x(a)), 0)
    End Function

    Private Sub Esiti()
        For Each e As ClsInterfaccia In interfacce
            e.MaMax = e.Ma.Max()
            e.bCond = e.MaMax > 0
        Next
        MaMax = interfacce.Max(Function(e) e.MaMax)
    End Sub
End Class
