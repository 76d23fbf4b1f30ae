''' <summary>
''' Voce di una ComboBox con testo mostrato e codice associato.
''' </summary>
Public Class ClsCboItem
    Public testo As String
    Public indice As Integer

    Public Sub New()
    End Sub

    Public Sub New(ByVal testo As String, ByVal indice As Integer)
        Me.testo = testo
        Me.indice = indice
    End Sub

    Public Overrides Function ToString() As String
        Return testo
    End Function
End Class
