''' <summary>
''' A 2×2 matrix of ClsCompl entries; Clone builds a fresh matrix and copies each entry's Re and Im,
''' so the copy never shares entry objects with the source.
''' </summary>
Public Class ClsMatrCompl
    Public Z11 As New ClsCompl(0, 0)
    Public Z12 As New ClsCompl(0, 0)
    Public Z21 As New ClsCompl(0, 0)
    Public Z22 As New ClsCompl(0, 0)
    Public Function Clone() As ClsMatrCompl
        Dim copia As New ClsMatrCompl
        With copia
            .Z11.Re = Z11.Re : .Z11.Im = Z11.Im
            .Z12.Re = Z12.Re : .Z12.Im = Z12.Im
            .Z21.Re = Z21.Re : .Z21.Im = Z21.Im
            .Z22.Re = Z22.Re : .Z22.Im = Z22.Im
        End With
        Return copia
    End Function
End Class
