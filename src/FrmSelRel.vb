''' <summary>
''' Sceglie le parti della relazione della struttura IDpar (da 1) o, con IDpar = 0, dell'intero
''' progetto, e un'immagine facoltativa da porre sotto il titolo di ogni struttura. Il Tag di ogni
''' casella è l'indice di FrmRtfRep.bSelRel che accende. FrmRtfRep costruisce il documento quando
''' si attiva, perciò i valori gli si danno prima di mostrarlo.
''' </summary>
Public Class FrmSelRel
    Public IDpar As Integer

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
    End Sub

    Private Sub BtnFoto_Click(sender As Object, e As EventArgs) Handles btnFoto.Click
        Dim OFD As New OpenFileDialog With {.Filter = "Immagini (*.jpg;*.png;*.bmp;*.gif)|*.jpg;*.jpeg;*.png;*.bmp;*.gif"}
        If OFD.ShowDialog(Me) = DialogResult.OK Then txtFoto.Text = OFD.FileName
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        For Each chk As CheckBox In grpSez.Controls.OfType(Of CheckBox)()
            FrmRtfRep.bSelRel(CInt(chk.Tag)) = If(chk.Checked, 1, 0)
        Next
        FrmRtfRep.IDpar = IDpar
        ' Una copia ridotta alla larghezza della pagina (16 cm, alta al più 12); senza immagine o con un
        ' file illeggibile RidFoto dà Nothing, che vale "" (nessuna immagine).
        FrmRtfRep.fFoto = FrmRtfRep.RidFoto(txtFoto.Text.Trim, 16, 12, 150)
        DialogResult = DialogResult.OK
        FrmRtfRep.Show()
    End Sub
End Class
