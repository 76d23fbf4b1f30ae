''' <summary>
''' Numero complesso.
''' </summary>
Public Class ClsCompl
    Public Re As Double
    Public Im As Double

    ''' <summary>
    ''' Leaves both parts at zero.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal re As Double, ByVal im As Double)
        Me.Re = re
        Me.Im = im
    End Sub

    ''' <summary>Modulo del numero complesso.</summary>
    Public ReadOnly Property Modulo As Double
        Get
            ' Pythagorean magnitude of the two parts; for example Re 3 and Im 4 give 5.
            Return Math.Sqrt(Re * Re + Im * Im)
        End Get
    End Property
End Class
