''' <summary>
''' Chiede tipo, esposizione e lati di una struttura nuova (FrmPareti); restituisce
''' DialogResult.OK solo quando orient, bSupI e bSupE sono impostati (codici di ClsParetePan).
''' </summary>
Public Class frmPosiz
    Public orient As Integer
    Public bSupI As Integer
    Public bSupE As Integer

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
        For i As Integer = 1 To 8
            cboEsp.Items.Add(ZenvozoUtil.Orient(i, 0))
        Next
        cboSupI.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Il tipo ha gli indici di FrmParete.cboOrient (Orient = 1 - indice); l'esposizione serve solo
    ''' a una parete. I lati esterni seguono FrmParete.AggSupE: il solaio interno ha i due lati
    ''' riscaldati, un interno non riscaldato esclude riscaldato e non riscaldato, il terreno manca
    ''' al soffitto e il vespaio è solo del pavimento. La scelta precedente resta se è ancora
    ''' offerta, altrimenti Esterno.
    ''' </summary>
    Private Sub Cbo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTipo.SelectedIndexChanged, cboSupI.SelectedIndexChanged
        Dim o As Integer = 1 - cboTipo.SelectedIndex
        lblEsp.Visible = o = 1
        cboEsp.Visible = o = 1
        cboSupI.Enabled = o <> -2
        If o = -2 Then cboSupI.SelectedIndex = 0
        Dim prec As Integer = If(cboSupE.SelectedItem Is Nothing, 4, CType(cboSupE.SelectedItem, ClsCboItem).indice)
        cboSupE.Items.Clear()
        If cboTipo.SelectedIndex < 0 Then Exit Sub
        If cboSupI.SelectedIndex = 0 Then cboSupE.Items.Add(New ClsCboItem("Riscaldato", 0))
        If o <> -2 Then
            If cboSupI.SelectedIndex = 0 Then cboSupE.Items.Add(New ClsCboItem("Non riscaldato", 1))
            If o <> 0 Then cboSupE.Items.Add(New ClsCboItem("Terreno", 2))
            If o = -1 Then cboSupE.Items.Add(New ClsCboItem("Vespaio aerato", 3))
            cboSupE.Items.Add(New ClsCboItem("Esterno", 4))
        End If
        cboSupE.SelectedIndex = cboSupE.Items.Count - 1
        For Each it As ClsCboItem In cboSupE.Items
            If it.indice = prec Then cboSupE.SelectedItem = it
        Next
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If cboTipo.SelectedIndex < 0 Or (cboTipo.SelectedIndex = 0 And cboEsp.SelectedIndex < 0) Then
            MsgBox("Selezionare il tipo di elemento e, per una parete, l'esposizione")
            Exit Sub
        End If
        orient = If(cboTipo.SelectedIndex = 0, cboEsp.SelectedIndex + 1, 1 - cboTipo.SelectedIndex)
        bSupI = cboSupI.SelectedIndex
        bSupE = CType(cboSupE.SelectedItem, ClsCboItem).indice
        DialogResult = DialogResult.OK
    End Sub
End Class
