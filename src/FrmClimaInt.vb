''' <summary>
''' Condizioni climatiche interne del progetto (prog.condInt): il metodo con cui si ricava l'umidità
''' interna, i suoi dati e la tabella mensile delle condizioni esterne e interne con i fattori di
''' temperatura richiesti (UNI EN ISO 13788).
''' </summary>
Public Class FrmClimaInt

    ' Vero mentre Carica riempie i controlli, così i gestori non riscrivono prog.condInt a metà.
    Private bCarica As Boolean

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        ModUrsa.ColFormUrsa(Me)
        Me.MdiParent = FrmMainPan
        Me.Size = FrmMainPan.MisuraInt

        cboClasse.Items.AddRange(ClsCondSup.Classi)
        cboAmbNrisc.Items.AddRange(ClsCondSup.AmbNrisc)
        ZenvozoForm.MesiGrd(grdCond, 0)

    End Sub

    Private Sub FrmClimaInt_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        ' A ogni attivazione i controlli tornano a mostrare prog.condInt.
        Carica()
    End Sub

    Private Sub Carica()

        bCarica = True
        With prog.condInt
            rbtClassi.Checked = (.TipoCalcSup = 0)
            rbtFissa.Checked = (.TipoCalcSup = 1)
            rbtProd.Checked = (.TipoCalcSup = 2)
            cboClasse.SelectedIndex = .IndClass
            txtTint.Text = .Tint.ToString
            txtPhiI.Text = .PhiI.ToString
            txtG.Text = .G.ToString
            txtVol.Text = .Vol.ToString
            chkNconst.Checked = (.Nconst = 1)
            txtRicAria.Text = .RicAria.ToString
            txtRicAria1.Text = .RicAria1.ToString
            txtRicAria0.Text = .RicAria0.ToString
            cboAmbNrisc.SelectedIndex = .TipoAmbNrisc
        End With
        bCarica = False
        Aggiorna()

    End Sub

    Private Sub Dati_Changed(sender As Object, e As EventArgs) Handles rbtClassi.CheckedChanged, rbtFissa.CheckedChanged, rbtProd.CheckedChanged, cboClasse.SelectedIndexChanged, txtTint.TextChanged, txtPhiI.TextChanged, txtG.TextChanged, txtVol.TextChanged, chkNconst.CheckedChanged, txtRicAria.TextChanged, txtRicAria1.TextChanged, txtRicAria0.TextChanged

        If bCarica Then Exit Sub
        With prog.condInt
            For Each rbt As RadioButton In {rbtClassi, rbtFissa, rbtProd}
                If rbt.Checked Then .TipoCalcSup = CByte(rbt.Tag)
            Next
            .IndClass = CByte(cboClasse.SelectedIndex)
            ' Val dà 0 per una casella vuota.
            .Tint = Val(VirgPunto(txtTint.Text))
            .PhiI = Val(VirgPunto(txtPhiI.Text))
            .G = Val(VirgPunto(txtG.Text))
            .Vol = Val(VirgPunto(txtVol.Text))
            .Nconst = If(chkNconst.Checked, 1, 0)
            .RicAria = Val(VirgPunto(txtRicAria.Text))
            .RicAria1 = Val(VirgPunto(txtRicAria1.Text))
            .RicAria0 = Val(VirgPunto(txtRicAria0.Text))
        End With
        Aggiorna()

    End Sub

    Private Sub CboAmbNrisc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAmbNrisc.SelectedIndexChanged

        ' A parte da Dati_Changed: impostare TipoAmbNrisc riporta Btr al valore della norma.
        If bCarica Then Exit Sub
        prog.condInt.TipoAmbNrisc = CByte(cboAmbNrisc.SelectedIndex)
        Aggiorna()

    End Sub

    Private Sub TxtNum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTint.KeyPress, txtPhiI.KeyPress, txtG.KeyPress, txtVol.KeyPress, txtRicAria.KeyPress, txtRicAria1.KeyPress, txtRicAria0.KeyPress

        e.KeyChar = Reali(e.KeyChar)
    End Sub

    ''' <summary>Abilita i dati del metodo scelto, ricalcola prog.condInt e scrive la tabella.</summary>
    Private Sub Aggiorna()

        With prog.condInt
            cboClasse.Enabled = (.TipoCalcSup = 0)
            txtPhiI.Enabled = (.TipoCalcSup = 1)
            grpProd.Enabled = (.TipoCalcSup = 2)
            txtRicAria.Enabled = (.Nconst = 1)
            txtRicAria1.Enabled = (.Nconst <> 1)
            txtRicAria0.Enabled = (.Nconst <> 1)

            .Calcola()

            For m As Integer = 1 To 12
                With grdCond.Rows(m - 1)
                    .Cells(0).Value = prog.condInt.Te(m).ToString("0.0")
                    .Cells(1).Value = prog.condInt.Pe(m).ToString("0")
                    .Cells(2).Value = (100 * prog.condInt.URe(m)).ToString("0")
                    .Cells(3).Value = prog.condInt.Ti(m).ToString("0.0")
                    .Cells(4).Value = prog.condInt.Pi(m).ToString("0")
                    .Cells(5).Value = (100 * prog.condInt.URi(m)).ToString("0")
                    .Cells(6).Value = prog.condInt.TsupMin100(m).ToString("0.0")
                    .Cells(7).Value = prog.condInt.FattTemp100(m).ToString("0.000")
                    .Cells(8).Value = prog.condInt.TsupMin80(m).ToString("0.0")
                    .Cells(9).Value = prog.condInt.FattTemp80(m).ToString("0.000")
                    ' Senza riscaldamento nel mese non si richiede alcun fattore.
                    If prog.clima.risc(m) = 0 Then
                        .Cells(7).Value = "-"
                        .Cells(9).Value = "-"
                    End If
                    ' Il mese critico di ciascuna verifica è evidenziato, come nella relazione.
                    For j As Integer = 6 To 9
                        .Cells(j).Style.BackColor = If(m = If(j < 8, prog.condInt.IndMese100, prog.condInt.IndMese80), Color.LightYellow, Color.Empty)
                    Next
                End With
            Next

            lblBtr.Text = .Btr.ToString("0.00")
            lblCrit100.Text = "Condensa superficiale: " & MeseCritico(.IndMese100, .FrsiMax100)
            lblCrit80.Text = "Formazione di muffe: " & MeseCritico(.IndMese80, .FrsiMax80)
        End With

    End Sub

    Private Function MeseCritico(indMese As Integer, fRsi As Double) As String
        If indMese = 0 Then Return "nessun mese critico"
        Return "mese critico " & Mese(indMese) & ", fattore di temperatura " & fRsi.ToString("0.000")
    End Function

End Class
