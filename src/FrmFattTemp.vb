''' <summary>
''' Condensa superficiale e rischio di muffa della struttura IDpar (UNI EN ISO 13788): le condizioni
''' mensili della sua CondSup con i fattori di temperatura richiesti, il fattore della struttura, la
''' resistenza minima e l'esito (BmuffaSup, scritto da ClsParetePan.CalcU).
''' </summary>
Public Class FrmFattTemp
    Public IDpar As Integer

    ' Resistenza superficiale interna della verifica (UNI EN ISO 13788), la stessa di ClsCondSup.
    Private Const Rsi As Double = 0.25

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        MdiParent = FrmMainPan
        Size = FrmMainPan.MisuraInt
        ColFormUrsa(Me)

        ZenvozoForm.MesiGrd(grdMesi, 0)
        For Each t As String In {"Mese critico", "Fattore di temperatura richiesto", "Fattore di temperatura della struttura (Rsi 0.25)", "Resistenza minima accettabile [m²K/W]", "Resistenza della struttura [m²K/W]"}
            grdVerif.Rows(grdVerif.Rows.Add()).HeaderCell.Value = t
        Next
    End Sub

    Private Sub FrmFattTemp_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' Le condizioni interne possono essere cambiate altrove: CalcU ricalcola CondSup e l'esito.
        Carica()
    End Sub

    Private Sub Carica()

        Dim parete As ClsParetePan = prog.pareti(IDpar - 1)
        parete.CalcU()
        lblDescr.Text = parete.descr & "    U = " & parete.U.ToString("0.000") & " W/m²K"

        Dim fmt() As String = {"0.0", "0", "0.0", "0", "0.0", "0.000", "0.0", "0.000"}
        With parete.CondSup
            For m As Integer = 1 To 12
                Dim v() As Double = {.Te(m), 100 * .URe(m), .Ti(m), 100 * .URi(m), .TsupMin100(m), .FattTemp100(m), .TsupMin80(m), .FattTemp80(m)}
                With grdMesi.Rows(m - 1)
                    For j As Integer = 0 To 7
                        .Cells(j).Value = v(j).ToString(fmt(j))
                        ' Il mese critico di ciascuna verifica è evidenziato, come nella relazione.
                        If j >= 4 Then .Cells(j).Style.BackColor = If(m = If(j < 6, parete.CondSup.IndMese100, parete.CondSup.IndMese80), Color.LightYellow, Color.Empty)
                    Next
                    ' Senza riscaldamento nel mese non si richiede alcun fattore.
                    If prog.clima.risc(m) = 0 Then
                        .Cells(5).Value = "-"
                        .Cells(7).Value = "-"
                    End If
                End With
            Next

            ' Fattore di temperatura della struttura: fRsi = 1 - U Rsi.
            Colonna(0, .IndMese100, .FrsiMax100, .ResMin100, parete.U)
            Colonna(1, .IndMese80, .FrsiMax80, .ResMin80, parete.U)
        End With

        If parete.BmuffaSup = 0 Then
            lblVerifica.Text = "Verifica superata"
            lblVerifica.BackColor = Color.Green
        Else
            lblVerifica.Text = "Verifica non superata"
            lblVerifica.BackColor = Color.Red
        End If
    End Sub

    Private Sub Colonna(j As Integer, indMese As Integer, fRsiMax As Double, resMin As Double, U As Double)
        With grdVerif
            .Rows(0).Cells(j).Value = If(indMese > 0, Mese(indMese), "nessuno")
            .Rows(1).Cells(j).Value = fRsiMax.ToString("0.000")
            .Rows(2).Cells(j).Value = (1 - U * Rsi).ToString("0.000")
            ' Come nella relazione, una resistenza minima nulla o negativa si scrive ---.
            .Rows(3).Cells(j).Value = If(resMin > 0, resMin.ToString("0.00"), "---")
            .Rows(4).Cells(j).Value = (1 / U).ToString("0.00")
        End With
    End Sub

End Class
