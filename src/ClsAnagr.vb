''' <summary>
''' Dati anagrafici del progetto.
''' </summary>
Public Class ClsAnagr
    Public committente As String = ""
    Public indirizzo As String = ""
    Public telefono As String = ""
    Public email As String = ""
    Public esecutore As String = ""
    Public commento As String = ""
End Class
