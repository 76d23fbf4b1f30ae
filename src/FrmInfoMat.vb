''' <summary>
''' Swaps between two pictures according to which of two radio buttons is checked, and hides the
''' form on OK so the same instance stays reusable.
''' </summary>
Public Class FrmInfoMat

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ColFormUrsa(Me)

    End Sub

    Private Sub FrmInfoMat_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub RbtMat_CheckedChanged(sender As Object, e As EventArgs) Handles RbtMatNuovi.CheckedChanged, RbtMatOpera.CheckedChanged
        Dim rbt As RadioButton = CType(sender, RadioButton)
        ' Only the newly checked button acts, since unchecking the other button also raises
        ' CheckedChanged.
        If rbt.Checked Then
            ' A Tag of 2 shows PicOpera; any other value shows PicNuovo.
            If CByte(rbt.Tag) = 2 Then
                PicNuovo.Visible = False
                PicOpera.Visible = True
            Else
                PicNuovo.Visible = True
                PicOpera.Visible = False
            End If
        End If
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Me.Hide()
    End Sub

End Class
