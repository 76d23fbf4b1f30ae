''' <summary>
''' Schema dei colori dell'applicazione, a coppie sfondo/testo: form, dettagli (intestazioni delle
''' griglie) e sfondo chiaro dei dettagli (righe alterne delle griglie).
''' </summary>
Public Class ClsSistCol
    Public ReadOnly Property ColSfondo As Color
    Public ReadOnly Property ColTesti As Color
    Public ReadOnly Property ColDett As Color
    Public ReadOnly Property ColTestiDett As Color
    Public ReadOnly Property ColSfondoDett As Color
    Public ReadOnly Property ColTestiSfondoDett As Color

    Public Sub New(ByVal sfondo As Color, ByVal testi As Color, ByVal dett As Color, ByVal testiDett As Color, ByVal sfondoDett As Color, ByVal testiSfondoDett As Color)
        ColSfondo = sfondo
        ColTesti = testi
        ColDett = dett
        ColTestiDett = testiDett
        ColSfondoDett = sfondoDett
        ColTestiSfondoDett = testiSfondoDett
    End Sub
End Class
