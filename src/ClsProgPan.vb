''' <summary>
''' Il progetto: dati anagrafici, clima esterno, condizioni interne e strutture.
''' </summary>
Public Class ClsProgPan
    Public descr As String = ""
    ''' <summary>1 nuova costruzione, 2 edificio esistente, 3 riqualificazione con detrazioni.</summary>
    Public TipoProg As Byte = 1
    Public anagr As New ClsAnagr
    Public clima As New ClsClima
    Public condInt As ClsCondSup
    ''' <summary>Strutture del progetto; IDpar = posizione + 1.</summary>
    Public pareti As New List(Of ClsParetePan)

    Public Sub New()
        condInt = New ClsCondSup(clima)
    End Sub
End Class
