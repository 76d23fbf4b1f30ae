Imports System.Reflection
Imports System.Windows.Forms
Imports PridaVex
Imports Xunit

''' <summary>Rischio di muffa di una struttura (UNI EN ISO 13788), calcolato a mano.</summary>
Public Class FattTempTest
    Inherits ProvaProgramma

    ''' <summary>
    ''' Gennaio a 0 °C, unico mese di riscaldamento; interno 20 °C e 65 %: pi = 0.65 × 2336.95 =
    ''' 1519.0 Pa, psat(θsi) = pi / 0.8 = 1898.8 Pa, θsi = 16.69 °C, fRsi richiesto 16.69 / 20 = 0.834.
    ''' Mattoni pieni 0.12 m (λ 0.8): U = 1 / (0.13 + 0.15 + 0.04) = 3.125, fRsi = 1 - 0.25 U = 0.219,
    ''' non verificata. Con EPS 0.06 m (R 1.5) all'esterno: U = 1 / 1.82, fRsi = 0.863, verificata.
    ''' Al 75 %: psat(θsi) = 0.75 × 2336.95 / 0.8 = 2190.9 Pa, θsi = 18.96 °C, fRsi richiesto 0.948,
    ''' resistenza minima 0.25 / (1 - 0.948) = 4.81 > 1.82: non verificata.
    ''' </summary>
    <Fact>
    Public Sub FattoreDellaStrutturaControQuelloRichiesto()
        ' La form prima del progetto: la prima FrmMainPan, sua MdiParent, crea un prog nuovo.
        Dim frm As New FrmFattTemp With {.IDpar = 1}
        prog = New ClsProgPan
        prog.clima.risc(1) = 1
        Dim p As New ClsParetePan(prog.clima) With {.descr = "Prova"}
        p.materiali.Add(ApriMateriale("MUR", 1, conn, "10355")(0))
        prog.pareti.Add(p)
        ' L'esito c'è già dopo CalcU, senza la form, per l'elenco delle strutture.
        p.CalcU()
        Assert.Equal(CByte(1), p.BmuffaSup)
        Dim esito = Function()
                        Attiva(frm, "FrmFattTemp_Activated")
                        Return {frm.grdVerif.Rows(0).Cells(1).Value, frm.grdVerif.Rows(1).Cells(1).Value, frm.grdVerif.Rows(2).Cells(1).Value, frm.lblVerifica.Text}
                    End Function
        Assert.Equal({"gennaio", "0.834", "0.219", "Verifica non superata"}, esito())

        p.materiali.Insert(0, ApriMateriale("ISO", 3, conn, "10351")(0))
        p.CalcU()
        Assert.Equal(CByte(0), p.BmuffaSup)
        Assert.Equal({"gennaio", "0.834", "0.863", "Verifica superata"}, esito())

        ' Le condizioni interne cambiate contano nell'elenco delle strutture e alla riapertura.
        prog.condInt.PhiI = 75
        Dim elenco As New FrmPareti
        Attiva(elenco, "FrmPareti_Activated")
        Assert.Equal(CByte(1), p.BmuffaSup)
        Assert.Equal({"gennaio", "0.948", "0.863", "Verifica non superata"}, esito())
        Assert.Equal("4.81", frm.grdVerif.Rows(3).Cells(1).Value)
        elenco.Dispose()
        frm.Dispose()
    End Sub

    Private Shared Sub Attiva(frm As Form, gestore As String)
        frm.GetType.GetMethod(gestore, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
    End Sub
End Class
