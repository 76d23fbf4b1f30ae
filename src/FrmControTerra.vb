''' <summary>
''' Dati del contatto con il terreno (UNI EN ISO 13370) della struttura IDpar (da 1), cioè di
''' prog.pareti(IDpar - 1).CondSup.controTerra: mostra quelli del suo caso (parete interrata,
''' pavimento su terreno o su vespaio aerato) e la trasmittanza equivalente mentre si scrive; OK li
''' registra, Annulla li lascia come erano.
''' </summary>
Public Class FrmControTerra
    Public IDpar As Integer
    Private parete As ClsParetePan

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
    End Sub

    ''' <summary>La finestra resta la stessa fra una ShowDialog e l'altra, perciò si ricarica a ogni apertura.</summary>
    Private Sub FrmControTerra_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        parete = prog.pareti(IDpar - 1)
        With parete.CondSup.controTerra
            txtArea.Text = .Area.ToString
            txtPerim.Text = .Perim.ToString
            txtSpess.Text = .Spess.ToString
            txtLambda.Text = .Lambda.ToString
            txtProf.Text = .Prof.ToString
            txtHvesp.Text = .Hvesp.ToString
            txtUw.Text = .Uw.ToString
            txtAreaAp.Text = .AreaAp.ToString
            txtVvento.Text = .Vvento.ToString
            txtFw.Text = .Fw.ToString
        End With
        ' Lo spessore di una parete interrata è il suo, scritto dall'editor.
        txtSpess.ReadOnly = parete.Orient > 0
        grpMuro.Visible = parete.Orient > 0
        grpVesp.Visible = parete.Orient <= 0 And parete.BsupE = 3
        pnlRis.Top = If(grpMuro.Visible, grpMuro, If(grpVesp.Visible, grpVesp, grpGen)).Bottom + 6
        ClientSize = New Size(ClientSize.Width, pnlRis.Bottom + 6)
        lblUstr.Text = parete.U.ToString("0.000")
        Txt_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub Leggi(c As ClsControTerra)
        c.Area = Val(VirgPunto(txtArea.Text))
        c.Perim = Val(VirgPunto(txtPerim.Text))
        c.Spess = Val(VirgPunto(txtSpess.Text))
        c.Lambda = Val(VirgPunto(txtLambda.Text))
        c.Prof = Val(VirgPunto(txtProf.Text))
        c.Hvesp = Val(VirgPunto(txtHvesp.Text))
        c.Uw = Val(VirgPunto(txtUw.Text))
        c.AreaAp = Val(VirgPunto(txtAreaAp.Text))
        c.Vvento = Val(VirgPunto(txtVvento.Text))
        c.Fw = Val(VirgPunto(txtFw.Text))
    End Sub

    Private Sub Txt_TextChanged(sender As Object, e As EventArgs) Handles txtArea.TextChanged, txtPerim.TextChanged, txtSpess.TextChanged, txtLambda.TextChanged, txtProf.TextChanged, txtHvesp.TextChanged, txtUw.TextChanged, txtAreaAp.TextChanged, txtVvento.TextChanged, txtFw.TextChanged
        If parete Is Nothing Then Exit Sub
        Dim c As ClsControTerra = parete.CondSup.controTerra.Clone()
        Leggi(c)
        lblUterra.Text = c(parete.Orient).ToString("0.000")
    End Sub

    Private Sub Txt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtArea.KeyPress, txtPerim.KeyPress, txtSpess.KeyPress, txtLambda.KeyPress, txtProf.KeyPress, txtHvesp.KeyPress, txtUw.KeyPress, txtAreaAp.KeyPress, txtVvento.KeyPress, txtFw.KeyPress
        e.KeyChar = ZenvozoUtil.Reali(e.KeyChar)
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim c As ClsControTerra = parete.CondSup.controTerra.Clone()
        Leggi(c)
        If c.Area <= 0 Or c.Perim <= 0 Or c.Lambda <= 0 Or (parete.Orient > 0 And c.Prof <= 0) Then
            MsgBox("Area, perimetro, conduttività del terreno e profondità devono essere maggiori di zero")
            Exit Sub
        End If
        Leggi(parete.CondSup.controTerra)
        DialogResult = DialogResult.OK
    End Sub
End Class
