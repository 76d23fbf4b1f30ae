''' <summary>
''' Verifica della condensa interstiziale della struttura IDpar (UNI EN ISO 13788): diagramma di
''' Glaser del mese scelto, tabella mensile della condensa ed esito. Si ricalcola a ogni attivazione.
''' </summary>
Public Class FrmPress
    Public IDpar As Integer
    Private VAP As ClsGlaser

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
        MdiParent = FrmMainPan
        Me.Size = FrmMainPan.MisuraInt
        ' Mesi da ottobre a settembre, come gli indici di ClsInterfaccia.
        ZenvozoForm.MesiGrd(grdCond, 9)
        For m As Integer = 1 To 12
            cboMese.Items.Add(Mese(ClsGlaser.MeseCal(m)))
        Next
    End Sub

    Private Sub FrmPress_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        VAP = New ClsGlaser(prog.pareti(IDpar - 1))
        VAP.CalcCond()
        ScriviCond(grdCond, VAP)
        ' L'esito come nella relazione.
        If VAP.Parete.bCond = 0 Then
            lblEsito.Text = "Condensa interstiziale assente. Verifica superata"
            lblEsito.BackColor = Color.LightGreen
        ElseIf Not VAP.MaAnno Then
            lblEsito.Text = "Condensa non rievaporata nel corso dell'anno. Verifica non superata"
            lblEsito.BackColor = Color.Red
        ElseIf VAP.MaMax < MaLim Then
            lblEsito.Text = "Condensa presente ma entro i limiti. Verifica superata (FAQ ministeriale 3.11)"
            lblEsito.BackColor = Color.Yellow
        Else
            lblEsito.Text = "Condensa superiore al limite. Verifica non superata"
            lblEsito.BackColor = Color.Red
        End If
        ' La prima volta si mostra il primo mese con condensa, o gennaio.
        If cboMese.SelectedIndex < 0 Then
            Dim m As Integer = Enumerable.Range(1, 12).FirstOrDefault(Function(i) VAP.Parete.bGrafMese(ClsGlaser.MeseCal(i)) = 1)
            cboMese.SelectedIndex = If(m > 0, m - 1, 3)
        End If
        CboMese_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub CboMese_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboMese.SelectedIndexChanged
        If VAP Is Nothing Or cboMese.SelectedIndex < 0 Then Exit Sub
        GrafGlaser(ClsGlaser.MeseCal(cboMese.SelectedIndex + 1), picGlaser, VAP, "", 0, 0)
    End Sub
End Class
