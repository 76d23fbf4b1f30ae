' Combines a wall's layers into one periodic matrix and derives from it the values exposed as
' read-only properties. CalcF chains the Rsi surface matrix, each layer's matrix from the last
' collection item to the first, and the Rse surface matrix. It then takes ratios of entry moduli,
' Chi values and a time lag Phi in hours. bEst selects which of two parallel result sets is
' written: 1 uses MatrEst for air-gap layers and fills the Est fields, and any other value fills
' the plain ones.
Imports System.Collections.ObjectModel

Public Class ClsParamInerz
    Protected mFa, mPhi, mYie As Double
    Protected mFaEst, mPhiEst, mYieEst As Double
    Protected mChiInt, mChiEst, mChiIntEst, mChiEstEst As Double
    Protected mYii, mYiiEst, mYee, mYeeEst As Double
    Sub CalcF(ByRef mat As Collection(Of ClsMateriale), ByVal U As Double, ByVal Rsi As Double, ByVal Rse As Double, ByVal bEst As Byte)
        Dim i As Integer
        Dim mS As New ClsMatrCompl
        Dim mT As New ClsMatrCompl
        Dim Mat1 As ClsMateriale
        Dim Den As New ClsCompl(0, 0)
        ' U = 0 zeroes the selected result set and returns; otherwise Fa is Yie divided by U.
        If U = 0 Then
            If bEst = 1 Then
                mYieEst = 0 : mYiiEst = 0 : mYeeEst = 0
                mFaEst = 0 : mPhiEst = 0 : mChiEstEst = 0 : mChiIntEst = 0
            Else
                mYie = 0 : mYii = 0 : mYee = 0
                mFa = 0 : mPhi = 0
                mChiEst = 0 : mChiInt = 0
            End If
            Exit Sub
        End If
        mT.Z11.Re = 1 : mT.Z11.Im = 0 : mT.Z12.Re = -Rsi : mT.Z12.Im = 0
        mT.Z21.Re = 0 : mT.Z21.Im = 0 : mT.Z22.Re = 1 : mT.Z22.Im = 0
        ' Walks backwards, so the last item is combined nearest Rsi and the first nearest Rse.
        For i = mat.Count To 1 Step -1
            Mat1 = mat.Item(i - 1)
            If bEst = 1 And (Mat1.cat = "INA" Or Mat1.cat = "LZR") Then
                ' Cloning matters because, after the loop, mS still refers to the last matrix
                ' taken and is then overwritten with the Rse entries; without the copy, the
                ' layer's own matrix would be changed.
                mS = Mat1.MatrEst.Clone
            Else
                mS = Mat1.Matr.Clone
            End If
            mT = ZenvozoUtil.ProdMat(mS, mT)
        Next i
        mS.Z11.Re = 1 : mS.Z11.Im = 0 : mS.Z12.Re = -Rse : mS.Z12.Im = 0
        mS.Z21.Re = 0 : mS.Z21.Im = 0 : mS.Z22.Re = 1 : mS.Z22.Im = 0
        mT = ZenvozoUtil.ProdMat(mS, mT)

        If bEst = 1 Then
            ' A zero Modulo of Z12 would put a zero divisor in every ratio, so the whole set is
            ' zeroed instead.
            If mT.Z12.Modulo = 0 Then
                mYiiEst = 0 : mYeeEst = 0 : mChiIntEst = 0 : mChiEstEst = 0
                mYieEst = 0 : mFaEst = 0 : mPhiEst = 0
                Exit Sub
            End If
            mYiiEst = mT.Z11.Modulo / mT.Z12.Modulo
            mYeeEst = mT.Z22.Modulo / mT.Z12.Modulo
            Den.Re = mT.Z11.Re - 1 : Den.Im = mT.Z11.Im
            ' 8·Atan(1) equals 2π, and 86.4 equals 86400/1000, matching the period and the /1000
            ' scale used by ClsMateriale.
            mChiIntEst = 86.4 * Den.Modulo / mT.Z12.Modulo / (8 * Math.Atan(1))
            Den.Re = mT.Z22.Re - 1 : Den.Im = mT.Z22.Im
            mChiEstEst = 86.4 * Den.Modulo / mT.Z12.Modulo / (8 * Math.Atan(1))
            mYieEst = 1 / mT.Z12.Modulo
            mFaEst = 1 / (mT.Z12.Modulo * U)
            ' 3·Atan(x)/Atan(1) turns Z12's angle from radians into hours at 12/π per radian, and
            ' the corrections place it by quadrant: 1 - 1i gives -3 + 12 = 9, -1 + 1i gives -3 +
            ' 24 = 21, and -1 - 1i stays 3.
            mPhiEst = 3 * Math.Atan(mT.Z12.Im / mT.Z12.Re) / Math.Atan(1)
            If mT.Z12.Re > 0 Then mPhiEst += 12
            If mT.Z12.Re < 0 And mT.Z12.Im > 0 Then mPhiEst += 24
        Else
            If mT.Z12.Modulo = 0 Then
                mYii = 0 : mYee = 0 : mChiInt = 0 : mChiEst = 0
                mYie = 0 : mFa = 0 : mPhi = 0
                Exit Sub
            End If
            ' Same computations for the plain set, which always uses each layer's Matr.
            mYii = mT.Z11.Modulo / mT.Z12.Modulo
            mYee = mT.Z22.Modulo / mT.Z12.Modulo
            Den.Re = mT.Z11.Re - 1 : Den.Im = mT.Z11.Im
            mChiInt = 86.4 * Den.Modulo / mT.Z12.Modulo / (8 * Math.Atan(1))
            Den.Re = mT.Z22.Re - 1 : Den.Im = mT.Z22.Im
            mChiEst = 86.4 * Den.Modulo / mT.Z12.Modulo / (8 * Math.Atan(1))
            mYie = 1 / mT.Z12.Modulo
            mFa = 1 / (mT.Z12.Modulo * U)
            mPhi = 3 * Math.Atan(mT.Z12.Im / mT.Z12.Re) / Math.Atan(1)
            If mT.Z12.Re > 0 Then mPhi += 12
            If mT.Z12.Re < 0 And mT.Z12.Im > 0 Then mPhi += 24
        End If
    End Sub
    Public ReadOnly Property Fa() As Double
        Get
            Return mFa
        End Get
    End Property

    Public ReadOnly Property Phi() As Double
        Get
            Return mPhi
        End Get
    End Property
    Public ReadOnly Property Yie() As Double
        Get
            Return mYie
        End Get
    End Property
    Public ReadOnly Property FaEst() As Double
        Get
            Return mFaEst
        End Get
    End Property

    Public ReadOnly Property PhiEst() As Double
        Get
            Return mPhiEst
        End Get
    End Property
    Public ReadOnly Property YieEst() As Double
        Get
            Return mYieEst
        End Get
    End Property

    Public ReadOnly Property ChiInt() As Double
        Get
            Return mChiInt
        End Get
    End Property
    Public ReadOnly Property ChiEst() As Double
        Get
            Return mChiEst
        End Get
    End Property
    Public ReadOnly Property ChiIntEst() As Double
        Get
            Return mChiIntEst
        End Get
    End Property
    Public ReadOnly Property ChiEstEst() As Double
        Get
            Return mChiEstEst
        End Get
    End Property
    Public ReadOnly Property Yii() As Double
        Get
            Return mYii
        End Get
    End Property

    Public ReadOnly Property YiiEst() As Double
        Get
            Return mYiiEst
        End Get
    End Property
    Public ReadOnly Property Yee() As Double
        Get
            Return mYee
        End Get
    End Property
    Public ReadOnly Property YeeEst() As Double
        Get
            Return mYeeEst
        End Get
    End Property
End Class
