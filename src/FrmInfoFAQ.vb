''' <summary>
''' Shows fixed information text loaded from the form's resources.
''' </summary>
Public Class FrmInfoFAQ

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ColFormUrsa(Me)
    End Sub
    Private Sub FrmInfoFAQ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
End Class
