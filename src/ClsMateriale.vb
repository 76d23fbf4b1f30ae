' Describes one layer of a layered wall and keeps its derived thermal values in step with its
' inputs. Each property setter recomputes resistance, surface mass, Chi, the complex periodic
' matrices and the node count through ModSpess, ResInterc, CalcMatr and CalcNd. Layers whose cat
' is "INA" or "LZR" are handled as air gaps with a pure resistance matrix from ResInterc; other
' layers get a 24 h harmonic matrix built from λ, ρ, c and thickness. CaricaCp loads a curve of T,
' Cp and CpDec rows from an OleDb database for "PCM" layers, and SdVar looks up values in the
' ur/sd table.
Imports System.Data.OleDb

Public Class ClsMateriale
    ''' <summary>
    ''' Stefan–Boltzmann constant in W/(m²K⁴); ResInterc uses it for the radiative coefficient of
    ''' air gaps.
    ''' </summary>
    Public Const sigma As Double = 5.67E-08
    Public cat As String = ""
    Public descr As String = ""
    Public descrMulti As String = ""
    Public pdfscheda As String = ""
    ''' <summary>
    ''' A value of 1 makes CaricaCp read from connUte; any other value reads from conn.
    ''' </summary>
    Public bUte As Byte
    Public azienda As String
    ''' <summary>
    ''' Thickness; the other derived fields scale with it, so the Spess setter re-runs ModSpess,
    ''' CalcMatr and CalcNd.
    ''' </summary>
    Protected mSpess As Double
    Protected mMassaSup As Double
    Private mRes As Double
    Private mSpEq As Double
    Protected mLambda As Double
    Protected mRho As Double
    Protected mMu As Double
    Protected mC As Double
    Private mDiff As Double
    Private mChi As Double
    Private mNd As Integer
    Private P As Double
    ''' <summary>
    ''' The public field and the Matr property expose the same object, and CalcMatr writes into its
    ''' entries in place, so references handed out earlier see later updates.
    ''' </summary>
    Public mMatr As New ClsMatrCompl
    ''' <summary>
    ''' Filled only for air-gap layers, with the resistance evaluated at 27 °C or with resDebVentEst
    ''' when vented; for other layers it keeps the zero entries it was created with.
    ''' </summary>
    Private mMatrEst As New ClsMatrCompl
    ''' <summary>
    ''' Defaults to 1; the 10 °C resistance uses it unchanged, while the 27 °C one uses a remapped
    ''' direction.
    ''' </summary>
    Protected mOrient As Integer = 1
    Protected mVent As Byte
    Protected mEpsEst As Double = 0.9
    Protected mEpsInt As Double = 0.9
    Private mColore As System.Drawing.Color = Color.White
#Region "intercapedini d'aria"
    Private Const rho_a As Double = 1.139
    Private Const c_a As Double = 1008
    ''' <summary>
    ''' Period of the harmonic analysis in CalcMatr.
    ''' </summary>
    Private Const periodo As Long = 86400 ' 24*3600
#End Region
    Protected mRigDin, mRigDin2 As Double
    Public tipoIso As Byte ' per Isoalpina
    ' variabili Pano
    Public ur() As Double ' umidità relativa per diffusività variabili
    Public sd() As Double 'diffusività variabili
    Public areaVent As Double ' area di ventilazione
    Private mResEst As Double
    Public resDebVent, resDebVentEst As Double ' per calcolo resistenza interna in corrispondenza
    '  di strati ventilati incidenti
    ' fine variabili Pano
    Public ID As Integer
    Public nX, nY As Integer ' x e y per strati suddivisi
    Public deltaX, deltaY As Double ' per strati suddivisi
    ''' <summary>
    ''' Filled by CaricaCp in slots 1..mDimVett, with index 0 left unused; they are Nothing until
    ''' CaricaCp has run for a PCM layer.
    ''' </summary>
    Private mTcp(), mCp(), mCpDec() As Double
    Private mDimVett As Integer


    ''' <summary>
    ''' Derives mNd from the one-hour Fourier number tmp = 3600·λ/(ρ·c·d²) as sqrt(0.5/tmp +
    ''' 0.999999), rounded to the nearest integer on assignment and never below 1. Example: λ=1,
    ''' ρ=2000, c=1000, d=0.2 give tmp=0.045, sqrt(12.11)=3.48, so mNd=3. Zero thickness gives 0,
    ''' and a zero ρ·c·λ gives 1 so nothing is divided by zero.
    ''' </summary>
    Private Sub CalcNd()
        ' calcola numero punti con espress lineare
        Dim Ni As Double = 0.5
        Dim tmp As Double
        If mSpess = 0 Then
            mNd = 0
            Exit Sub
        End If
        If (mRho * mC * mLambda) = 0 Then
            mNd = 1
            Exit Sub
        End If

        tmp = 3600 * mLambda / (mRho * mC * mSpess * mSpess)
        mNd = Math.Sqrt(Ni / tmp + 0.999999)
        If mNd < 1 Then mNd = 1


    End Sub


    ''' <summary>
    ''' Writes the backing fields directly instead of going through the setters. mRes is zeroed, but
    ''' SpEq, Chi, MassaSup, the matrices and mNd keep their previous values, and thickness, ρ and c
    ''' are left untouched.
    ''' </summary>
    Public Sub Annulla()
        cat = ""
        descr = ""
        mLambda = 0
        mRes = 0
        mMu = 1
        mColore = Color.White
    End Sub

    Public Property RigDin2() As Double
        Get
            Return mRigDin2
        End Get
        Set(ByVal Value As Double)
            mRigDin2 = Value
            ' Derives the per-thickness value RigDin = RigDin2 / thickness; for example, 10 over
            ' 0.02 m gives 500. With zero thickness or a non-positive value, RigDin is left as it
            ' was.
            If mSpess > 0 And mRigDin2 > 0 Then
                mRigDin = mRigDin2 / mSpess
            End If
        End Set
    End Property
    ''' <summary>
    ''' Reads the parallel ur/sd arrays, which must be the same length with ur ascending. Below
    ''' ur(0) it returns sd(0); inside a bracket [ur(i-1), ur(i)) it hands that pair to
    ''' ZenvozoUtil.Interp; at or above the last ur it uses the last sd. With no table (ur is
    ''' Nothing) the result is 0.
    ''' </summary>
    Public Function SdVar(ByVal urel As Double) As Double
        Dim i As Integer
        Dim f As Double
        Dim sdLoc As Double
        SdVar = 0
        sdLoc = 0
        If ur Is Nothing Then Exit Function
        f = ur.GetLength(0)
        If urel < ur(0) Then
            sdLoc = sd(0)
        Else
            For i = 1 To f - 1
                If urel >= ur(i - 1) And urel < ur(i) Then
                    sdLoc = ZenvozoUtil.Interp(urel, ur(i - 1), ur(i), sd(i - 1), sd(i))
                End If
            Next
            ' Also applies when Interp returned exactly 0, which is then replaced by the last sd.
            If sdLoc = 0 Then sdLoc = sd(f - 1)
        End If
        SdVar = sdLoc
    End Function
    Public ReadOnly Property ResEst As Double
        Get
            Return mResEst
        End Get

    End Property


    ''' <summary>
    ''' Default property, so mat(i) reads mTcp(i); valid indices are 1..DimVett once CaricaCp has
    ''' run.
    ''' </summary>
    Default Public Property Tcp(ByVal Index As Integer) As Double
        Get
            Return mTcp(Index)
        End Get
        Set(ByVal Value As Double)
            mTcp(Index) = Value
        End Set
    End Property

    Public Property Cp(ByVal Index As Integer) As Double
        Get
            Return mCp(Index)
        End Get
        Set(ByVal Value As Double)
            mCp(Index) = Value
        End Set
    End Property

    Public Property CpDec(ByVal Index As Integer) As Double
        Get
            Return mCpDec(Index)
        End Get
        Set(ByVal Value As Double)
            mCpDec(Index) = Value
        End Set
    End Property

    Public ReadOnly Property DimVett As Integer
        Get
            Return mDimVett
        End Get
    End Property

    Public Sub CaricaCp()
        If cat = "PCM" And ID > 0 Then
            If bUte = 1 Then
                Dim cmd As New OleDbCommand
                cmd.Connection = connUte
                cmd.Parameters.AddWithValue("@IDcurva", ID)
                cmd.CommandText = "SELECT T FROM Cp WHERE IDcurva = ? ORDER BY T"
                Dim rec As OleDbDataReader = cmd.ExecuteReader
                mDimVett = 0
                Do While rec.Read
                    mDimVett += 1
                Loop
                rec.Close()
                ' ReDim to mDimVett creates mDimVett+1 slots, so index 0 stays 0 and the fill loop
                ' starts writing at 1.
                ReDim mTcp(mDimVett), mCp(mDimVett), mCpDec(mDimVett)
                cmd.CommandText = "SELECT * FROM Cp WHERE IDcurva = ? ORDER BY T"
                rec = cmd.ExecuteReader
                Dim i As Integer = 0
                Do While rec.Read
                    i += 1
                    mTcp(i) = rec("T")
                    ' Cp and CpDec are stored scaled by 1000; a zero CpDec falls back to the Cp of
                    ' the same row.
                    mCp(i) = CDbl(rec("Cp")) * 1000
                    mCpDec(i) = CDbl(rec("CpDec")) * 1000
                    If mCpDec(i) = 0 Then mCpDec(i) = mCp(i)
                Loop
                rec.Close()
            Else
                ' Same two-pass load, run against conn instead of connUte.
                Dim cmd As New OleDbCommand("", conn)
                cmd.Parameters.AddWithValue("@IDcurva", ID)
                cmd.CommandText = "SELECT T FROM Cp WHERE IDcurva = ? ORDER BY T"
                Dim rec As OleDbDataReader = cmd.ExecuteReader
                mDimVett = 0
                Do While rec.Read
                    mDimVett += 1
                Loop
                rec.Close()
                ReDim mTcp(mDimVett), mCp(mDimVett), mCpDec(mDimVett)
                cmd.CommandText = "SELECT * FROM Cp WHERE IDcurva = ? ORDER BY T"
                rec = cmd.ExecuteReader
                Dim i As Integer = 0
                Do While rec.Read
                    i += 1
                    mTcp(i) = rec("T")
                    mCp(i) = CDbl(rec("Cp")) * 1000
                    mCpDec(i) = CDbl(rec("CpDec")) * 1000
                    If mCpDec(i) = 0 Then mCpDec(i) = mCp(i)
                Loop
                rec.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the inputs through the property setters rather than the fields, so the copy
    ''' recomputes its own resistance, matrices and node count. Spess is set before Lambda, Rho and
    ''' C so those setters see the right thickness. For air-gap layers, the later Orient, EpsEst,
    ''' EpsInt and Vent setters each re-run ResInterc, the last one with every copied value in
    ''' place.
    ''' </summary>
    Public Function Clone() As ClsMateriale
        ' clonazione materiale
        Dim mat As New ClsMateriale
        With mat
            .cat = cat
            .descr = descr
            .descrMulti = descrMulti
            .pdfscheda = pdfscheda
            .Spess = mSpess
            .Lambda = mLambda
            .Rho = mRho
            .C = mC
            .Mu = mMu
            .Orient = mOrient
            .EpsEst = mEpsEst
            .EpsInt = mEpsInt
            .Vent = mVent
            .areaVent = areaVent
            .bUte = bUte
            .RigDin = mRigDin
            ' The RigDin2 setter recomputes RigDin from the copied thickness when both are
            ' positive.
            .RigDin2 = mRigDin2
            .tipoIso = tipoIso
            .ID = ID
            ' The ur/sd tables are copied element by element only when Mu is -1.
            If mMu = -1 AndAlso Not ur Is Nothing Then
                ReDim .ur(ur.GetLength(0) - 1)
                ReDim .sd(ur.GetLength(0) - 1)
                For i As Integer = 0 To ur.GetLength(0) - 1
                    .ur(i) = ur(i)
                    .sd(i) = sd(i)
                Next
            End If
        End With
        Return mat
    End Function

    Public ReadOnly Property Matr() As ClsMatrCompl
        Get
            Return mMatr
        End Get
    End Property

    Public ReadOnly Property MatrEst() As ClsMatrCompl
        Get
            Return mMatrEst
        End Get
    End Property

    ''' <summary>
    ''' Air-gap layers get [[1, -R], [0, 1]] in both matrices, with R taken from mRes/mResEst, or
    ''' from resDebVent/resDebVentEst when Vent is 1. Other layers get the periodic matrix for the
    ''' 86400 s period, built from P and the Ch/Sh helpers, with Z22 copied from Z11.
    ''' </summary>
    Private Sub CalcMatr()
        If cat = "INA" Or cat = "LZR" Then
            mMatr.Z11.Re = 1
            mMatr.Z11.Im = 0
            If mVent = 1 Then
                mMatr.Z12.Re = -resDebVent
            Else
                mMatr.Z12.Re = -mRes
            End If
            mMatr.Z12.Im = 0
            mMatr.Z21.Re = 0
            mMatr.Z21.Im = 0
            mMatr.Z22.Re = 1
            mMatr.Z22.Im = 0
            mMatrEst.Z11.Re = 1
            mMatrEst.Z11.Im = 0
            If mVent = 1 Then
                mMatrEst.Z12.Re = -resDebVentEst
            Else
                mMatrEst.Z12.Re = -mResEst
            End If
            mMatrEst.Z12.Im = 0
            mMatrEst.Z21.Re = 0
            mMatrEst.Z21.Im = 0
            mMatrEst.Z22.Re = 1
            mMatrEst.Z22.Im = 0
        Else
            ' Returns before touching mMatr or mDiff if λ, d, c or ρ is zero, so the matrix keeps
            ' its previous entries.
            If mLambda = 0 Or mSpess = 0 Or mC = 0 Or mRho = 0 Then Exit Sub
            mDiff = mLambda / (mRho * mC)
            ' P is thickness divided by sqrt(periodo·λ/(π·ρ·c)). For example, λ=1, ρ=2000, c=1000,
            ' d=0.2 give sqrt(π·80000/86400) ≈ 1.71.
            P = Math.Sqrt(Math.PI * mSpess * mSpess * mRho * mC / (periodo * mLambda))
            mMatr.Z11.Re = Math.Cos(P) * Ch(P)
            mMatr.Z11.Im = Math.Sin(P) * Sh(P)
            mMatr.Z12.Re = -mSpess * (Ch(P) * Math.Sin(P) + Sh(P) * Math.Cos(P)) / (2 * P * mLambda)
            mMatr.Z12.Im = -mSpess * (Ch(P) * Math.Sin(P) - Sh(P) * Math.Cos(P)) / (2 * P * mLambda)
            mMatr.Z21.Re = -mLambda * P * (Sh(P) * Math.Cos(P) - Ch(P) * Math.Sin(P)) / mSpess
            mMatr.Z21.Im = -mLambda * P * (Sh(P) * Math.Cos(P) + Ch(P) * Math.Sin(P)) / mSpess
            mMatr.Z22.Re = mMatr.Z11.Re
            mMatr.Z22.Im = mMatr.Z11.Im
        End If
    End Sub
    ''' <summary>
    ''' Hyperbolic cosine and sine written with Math.Exp, giving the same results as Math.Cosh and
    ''' Math.Sinh.
    ''' </summary>
    Private Function Ch(ByVal x As Double) As Double
        Ch = (Math.Exp(x) + Math.Exp(-x)) / 2
    End Function
    Private Function Sh(ByVal x As Double) As Double
        Sh = (Math.Exp(x) - Math.Exp(-x)) / 2
    End Function

    Public Property Mu() As Double
        Get
            Return mMu
        End Get
        Set(ByVal Value As Double)
            ' Keeps SpEq = μ·d current; a Mu of -1 is what makes Clone copy the ur/sd table.
            mMu = Value
            mSpEq = mMu * mSpess
        End Set
    End Property
    Public ReadOnly Property Diff As Double
        Get
            Return mDiff
        End Get
    End Property

    ''' <summary>
    ''' Returns 1/(Resp + E), where E is 4σ(T+273)³ divided by 1/εEst + 1/εInt - 1 and Resp is the
    ''' larger of 0.025/d and the flow-dependent Rned. Example with T=10, ε=0.9 on both faces, fl=0
    ''' and d=0.05: E≈4.21 and Resp=max(0.5, 1.95)=1.95, so the result is ≈0.162.
    ''' </summary>
    Public Function ResInterc(ByVal T As Double, ByVal fl As Integer, ByVal v As Byte) As Double
        ' Calcola la resistenza termica delle intercapedini a partire dalla temperatura media T
        ' fl=0/+1/-1 => flusso orizz/ascend/discend
        ' v = 1/2 => intercapedine ventilata/aerata
        Dim E, Resp, Rned, RnedTot As Double
        E = (sigma * 4 * ((T + 273) ^ 3)) / (1 / mEpsEst + 1 / mEpsInt - 1)
        '   data T in °C
        If mSpess = 0 Then Resp = 0 Else Resp = 0.025 / mSpess ' convezione esterna a 25 mm
        ' Any fl other than 0, 1 or -1 leaves Rned at 0, so only 0.025/d counts.
        Select Case fl
            Case 0 : Rned = 1.95
            Case 1 : Rned = 1.25
            ' Computes 0.12·d^-0.44 through Exp and Log; d=0.05 gives about 0.45.
            Case -1 : Rned = 0.12 * Math.Exp(-0.44 * Math.Log(mSpess))
        End Select
        If Resp < Rned Then Resp = Rned
        ' For v=2, both terms are replaced: E uses εInt alone, and Resp takes a fixed value per
        ' direction regardless of thickness.
        If v = 2 Then ' intercapedini aerate (non ventilate)
            E = mEpsInt * 4 * sigma * ((T + 273) ^ 3)
            Select Case fl
                Case 0 : Resp = 5
                Case 1 : Resp = 2.5
                Case -1 : Resp = 0.7
                Case Else
            End Select
        End If
        RnedTot = 1 / (Resp + E)
        ' Side effect: below 15 °C, which covers the 10 °C calls, mLambda is overwritten with d/R
        ' (0.05/0.162 ≈ 0.31 in the example); the 27 °C call leaves it unchanged.
        If RnedTot > 0 And T < 15 Then mLambda = mSpess / RnedTot
        ResInterc = RnedTot
    End Function


    Public Sub New()
    End Sub

    Public Property Spess() As Double
        Get
            Return mSpess
        End Get
        Set(ByVal Value As Double)
            ' ModSpess must run first so that CalcMatr reads the refreshed mRes/mResEst; CalcNd
            ' runs last, on any mLambda that ResInterc rewrote.
            mSpess = Value
            ModSpess()
            CalcMatr()
            CalcNd()
        End Set
    End Property

    ''' <summary>
    ''' Recomputes every value that scales with thickness: surface mass ρ·d, SpEq μ·d, Chi
    ''' ρ·c·d/1000 (ρ=2000, c=1000, d=0.2 give 400) and the resistance.
    ''' </summary>
    Protected Sub ModSpess()
        mMassaSup = mRho * mSpess
        mSpEq = mMu * mSpess
        mChi = mRho * mC * mSpess / 1000
        If cat = "INA" Or cat = "LZR" Then
            Dim ori As Integer
            ori = mOrient
            ' The 27 °C call remaps the direction so that 1 stays 1, 0 becomes -1 and -1 becomes
            ' 0; the 10 °C call uses mOrient unchanged.
            If ori < 1 Then ori = -1 - mOrient
            mResEst = ResInterc(27, ori, mVent)
            mRes = ResInterc(10, mOrient, mVent)
        Else
            ' A non-positive λ leaves mRes at its previous value.
            If mLambda > 0 Then mRes = mSpess / mLambda
            If mSpess > 0 And mRigDin2 > 0 Then
                mRigDin = mRigDin2 / mSpess
            End If
        End If
    End Sub

    Public Overridable Property Lambda() As Double
        Get
            Return mLambda
        End Get
        Set(ByVal Value As Double)
            ' A positive λ refreshes mRes = d/λ and the matrix; zero or a negative value zeroes
            ' mRes but keeps the old matrix. For air-gap layers, this d/λ stands until a setter
            ' re-runs ResInterc.
            mLambda = Value
            If mLambda > 0 Then
                mRes = mSpess / mLambda
                CalcMatr()
            Else
                mRes = 0
            End If
            CalcNd()
        End Set
    End Property

    Public Property Rho() As Double
        Get
            Return mRho
        End Get
        Set(ByVal Value As Double)
            ' Refreshes MassaSup and Chi before the matrix and node count, since all of them
            ' depend on ρ.
            mRho = Value
            mMassaSup = mRho * mSpess
            mChi = mRho * mC * mSpess / 1000
            CalcMatr()
            CalcNd()
        End Set
    End Property

    Public Property C() As Double
        Get
            Return mC
        End Get
        Set(ByVal Value As Double)
            mC = Value
            mChi = mRho * mC * mSpess / 1000
            CalcMatr()
            CalcNd()
        End Set
    End Property

    Public Property EpsEst() As Double
        Get
            Return mEpsEst
        End Get
        Set(ByVal Value As Double)
            mEpsEst = Value
            ' For air gaps, both resistances depend on the emissivities, so they are recomputed
            ' before CalcMatr copies them into the matrices; EpsInt, Vent and Orient repeat the
            ' same block.
            If cat = "INA" Or cat = "LZR" Then
                Dim ori As Integer
                ori = mOrient
                If ori < 1 Then ori = -1 - mOrient
                mResEst = ResInterc(27, ori, mVent)
                mRes = ResInterc(10, mOrient, mVent)
            End If
            CalcMatr()
        End Set
    End Property
    Public Property EpsInt() As Double
        Get
            Return mEpsInt
        End Get
        Set(ByVal Value As Double)
            mEpsInt = Value
            If cat = "INA" Or cat = "LZR" Then
                Dim ori As Integer
                ori = mOrient
                If ori < 1 Then ori = -1 - mOrient
                mResEst = ResInterc(27, ori, mVent)
                mRes = ResInterc(10, mOrient, mVent)
            End If
            CalcMatr()
        End Set
    End Property

    Public Property Vent() As Byte
        Get
            Return mVent
        End Get
        Set(ByVal Value As Byte)
            mVent = Value
            If cat = "INA" Or cat = "LZR" Then
                Dim ori As Integer
                ori = mOrient
                If ori < 1 Then ori = -1 - mOrient
                mResEst = ResInterc(27, ori, mVent)
                mRes = ResInterc(10, mOrient, mVent)
            End If
            CalcMatr()
        End Set
    End Property
    Public Property Orient() As Integer
        Get
            Return mOrient
        End Get
        Set(ByVal Value As Integer)
            mOrient = Value
            If cat = "INA" Or cat = "LZR" Then
                Dim ori As Integer
                ori = mOrient
                If ori < 1 Then ori = -1 - mOrient
                mResEst = ResInterc(27, ori, mVent)
                mRes = ResInterc(10, mOrient, mVent)
            End If
            CalcMatr()
        End Set
    End Property
    Public Property MassaSup() As Double
        Get
            Return mMassaSup
        End Get
        Set(ByVal Value As Double)
            ' Does not change ρ or d, and the next Spess or Rho assignment overwrites it with ρ·d.
            mMassaSup = Value
        End Set
    End Property

    Public ReadOnly Property Nd() As Integer
        Get
            Return mNd
        End Get
    End Property

    Public ReadOnly Property Res() As Double
        Get
            Return mRes
        End Get
    End Property

    Public ReadOnly Property SpEq() As Double
        Get
            Return mSpEq
        End Get
    End Property

    Public ReadOnly Property Chi() As Double
        Get
            Return mChi
        End Get
    End Property

    ''' <summary>
    ''' A value set here is overwritten by the RigDin2 setter and by ModSpess whenever thickness and
    ''' RigDin2 are both positive.
    ''' </summary>
    Public Overridable Property RigDin() As Double
        Get
            Return mRigDin
        End Get
        Set(ByVal Value As Double)
            mRigDin = Value
        End Set
    End Property
End Class
