Imports System.Reflection
Imports PridaVex
Imports Xunit

Public Class TempEstTest
    Inherits ProvaProgramma

    ''' <summary>
    ''' Parete a Sud di uno strato, 0.20 m, λ 1, ρ 2000, c 1000, RsiEst 0.13, RseEst 0.04 (UNI EN ISO
    ''' 13786: fa 0.49592, sfasamento 6.3152 h). Aria a 25 °C tutto il giorno, irradianza a Sud 600 W/m²
    ''' alle 12 e 300 alle 19, α 0.6: Tsup(12) = 25 + 0.6·600·0.04 = 39.40, Tsup(19) = 32.20, media
    ''' 25.90. Alle 1 si legge Tsup 6.3152 h prima, alle 18.6848: 25 + 0.6848·7.2 = 29.931;
    ''' Tatt(1) = 25.90 + 0.49592·(29.931 - 25.90) = 27.90. Scuro (α 0.9): Tsup(12) = 46.60.
    ''' </summary>
    <Fact>
    Public Sub VerificaEstivaDiUnaParete()
        ' la finestra principale, madre del modulo, parte con un progetto nuovo
        Dim frm As New FrmTempest With {.IDpar = 1}
        prog = New ClsProgPan
        For h As Integer = 1 To 24
            prog.clima.TempOraEst(h) = 25
        Next
        prog.clima.Irrg(12, 1) = 600
        prog.clima.Irrg(19, 1) = 300
        Dim m As New ClsMateriale With {.cat = "CLS", .Lambda = 1, .Rho = 2000, .C = 1000}
        m.Spess = 0.2
        Dim p As New ClsParetePan(prog.clima)
        p.materiali.Add(m)
        p.CalcU()
        p.CalcF()
        prog.pareti.Add(p)
        For Each gestore In {"frmTempest_Load", "frmTempest_Activated"}
            frm.GetType.GetMethod(gestore, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
        Next
        Dim Tsup12 = Function() frm.grdTE.Rows(11).Cells(2).Value
        Assert.Equal({"39.40", "27.90"}, {Tsup12(), frm.grdTE.Rows(0).Cells(3).Value})
        Assert.NotNull(frm.picTemp.Image)
        frm.rbtColScuro.Checked = True
        Assert.Equal("46.60", Tsup12())
        ' tornando alla finestra, la tabella segue ancora il colore scelto
        frm.GetType.GetMethod("frmTempest_Activated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {frm, EventArgs.Empty})
        Assert.Equal("46.60", Tsup12())
        frm.chkIrr.Checked = True
        Assert.Equal("25.00", Tsup12())
        frm.chkIrr.Checked = False
        frm.rbtOrientE.Checked = True
        Assert.Equal("25.00", Tsup12())
        frm.Dispose()
    End Sub
End Class
