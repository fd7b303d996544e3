' Stand-in for the panel maker's gamma generator library (namespace ColorCalibration), which
' cannot be had. It holds only the members Venus calls, each computing from the measurements:
' the gamma tables that bring the measured W/R/G/B ramps to the target white x,y and gamma, the
' gamma steps that remove a measured x/y error at one gray level, and the backlight line fit.
' Tables R(), G(), B() are indexed 1..1024 and hold 10-bit drive values (0..1023).
Namespace ColorCalibration
    Public Structure sColor
        Public Red As Integer
        Public Green As Integer
        Public Blue As Integer
    End Structure
    Public Structure sxy
        Public x As Single
        Public y As Single
    End Structure
    Public Structure sXYZ
        Public X As Single
        Public Y As Single
        Public Z As Single
    End Structure

    Public Class ColorCalibration
        Private Const LUT_LENGTH As Integer = 1024
        Private Const LUT_MAX As Integer = 1023
        ' Without a bit count the delta steps are for the table Cal_ProduceLUT builds: 10-bit
        ' values shifted left 4 bits, a 14-bit scale.
        Private Const DEFAULT_QA_BITS As Short = 14
        ' The delta steps assume a panel near the common primaries and D65 white, native gamma 2.2.
        Private Shared ReadOnly m_RefPrim(,) As Double = {{0.64, 0.33}, {0.3, 0.6}, {0.15, 0.06}}
        Private Shared ReadOnly m_RefWhite() As Double = {0.3127, 0.329}
        Private Const REF_NATIVE_GAMMA As Double = 2.2

        Public R(LUT_LENGTH) As Integer
        Public G(LUT_LENGTH) As Integer
        Public B(LUT_LENGTH) As Integer
        Public Msg As String = ""
        Public ERROR_RANGE_X As Single = 0.002
        Public ERROR_RANGE_Y As Single = 0.002
        Public BLCurve_m As Single
        Public BLCurve_b As Single

        Private m_nFullScale As Integer = (1 << DEFAULT_QA_BITS) - 1
        ' Per channel: drive (0..1) at each measured level and the normalized response there.
        Private m_Drive(2)() As Double
        Private m_Resp(2)() As Double

        ''' <summary>
        ''' Raw rows are 0 = White, 1 = Red, 2 = Green, 3 = Blue, measured at RefLevel(0..Count-1)
        ''' (0..255). xyLvGT: 0 = x, 1 = y, 2 = white luminance (0 = as bright as possible),
        ''' 3 = gamma, 4 = CT. Fills R, G, B and Msg; False when the data cannot give a table.
        ''' </summary>
        Public Function GenGamma(ByRef Raw(,) As sXYZ, ByRef RefLevel() As Short, ByVal Count As Integer, ByRef xyLvGT() As Single,
                                 ByRef bOption() As Boolean, ByVal GaFormat As Short, ByVal Slot As Integer) As Boolean
            Dim I As Integer, J As Integer, C As Integer
            Dim xt As Double = xyLvGT(0), yt As Double = xyLvGT(1), Gamma As Double = xyLvGT(3)
            If Count < 3 Or Raw.GetUpperBound(1) < Count - 1 Or Gamma <= 0 Or xt <= 0 Or yt <= 0 Or xt + yt >= 1 Then Return False

            ' Black is what the level-0 rows show; each channel's own black is taken off its ramp.
            Dim K(2) As Double, P(2, 2) As Double, Blk(3, 2) As Double
            If RefLevel(0) = 0 Then
                For C = 0 To 3
                    Blk(C, 0) = Raw(C, 0).X : Blk(C, 1) = Raw(C, 0).Y : Blk(C, 2) = Raw(C, 0).Z
                Next
            End If
            K(0) = Blk(0, 0) : K(1) = Blk(0, 1) : K(2) = Blk(0, 2)

            ' Primary of each channel = its contribution at the top level; the response at every
            ' level is the contribution projected on it.
            For C = 0 To 2
                For I = 0 To 2
                    P(I, C) = Comp(Raw(C + 1, Count - 1), I) - Blk(C + 1, I)
                Next
                Dim PP As Double = P(0, C) ^ 2 + P(1, C) ^ 2 + P(2, C) ^ 2
                If PP <= 0 Or P(1, C) <= 0 Then Return False
                ReDim m_Drive(C)(Count - 1)
                ReDim m_Resp(C)(Count - 1)
                For J = 0 To Count - 1
                    Dim F As Double = 0
                    For I = 0 To 2
                        F += (Comp(Raw(C + 1, J), I) - Blk(C + 1, I)) * P(I, C)
                    Next
                    m_Drive(C)(J) = RefLevel(J) / 255.0
                    ' A ramp must rise; a reading below the previous one is held at it.
                    m_Resp(C)(J) = Math.Max(F / PP, If(J = 0, 0.0, m_Resp(C)(J - 1) + 0.000001))
                    If J > 0 AndAlso m_Drive(C)(J) <= m_Drive(C)(J - 1) Then Return False
                Next
            Next

            ' Target white per unit luminance in channel amounts (u) and black in channel amounts (k).
            Dim Wt() As Double = {xt / yt, 1, (1 - xt - yt) / yt}
            Dim u() As Double = Solve3(P, Wt), kb() As Double = Solve3(P, K)
            If u Is Nothing OrElse kb Is Nothing Then Return False
            Dim Ymax As Double = Double.MaxValue
            For C = 0 To 2
                If u(C) <= 0 Then Return False          'Target white outside the panel's gamut.
                Ymax = Math.Min(Ymax, (1 + kb(C)) / u(C))
            Next
            If xyLvGT(2) > K(1) And xyLvGT(2) < Ymax Then Ymax = xyLvGT(2)

            ' Luminance at gray g runs from black to Ymax along g^Gamma; each channel gets the
            ' amount that gives target x,y there, and the drive that yields that amount.
            Dim Tbl(2)() As Integer
            For C = 0 To 2
                ReDim Tbl(C)(LUT_LENGTH)
                For I = 2 To LUT_LENGTH                 'Gray 0 stays off.
                    Dim Lt As Double = K(1) + (Ymax - K(1)) * ((I - 1) / LUT_MAX) ^ Gamma
                    Dim A As Double = Math.Min(1.0, Math.Max(0.0, Lt * u(C) - kb(C)))
                    Tbl(C)(I) = CInt(Math.Round(InverseResp(C, A) * LUT_MAX))
                Next
            Next
            R = Tbl(0) : G = Tbl(1) : B = Tbl(2)

            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Gamma table report")
            sb.AppendLine(String.Format("Target x = {0:0.0000}, y = {1:0.0000}, gamma = {2:0.00}, CT = {3}, white Lv = {4:0.00}", xt, yt, Gamma, xyLvGT(4), Ymax))
            Dim Names() As String = {"White", "Red", "Green", "Blue"}
            For C = 0 To 3
                Dim T As sXYZ = Raw(C, Count - 1), S As Double = T.X + T.Y + T.Z
                If S > 0 Then sb.AppendLine(String.Format("{0} at level {1}: x = {2:0.0000}, y = {3:0.0000}, Lv = {4:0.00}", Names(C), RefLevel(Count - 1), T.X / S, T.Y / S, T.Y))
            Next
            sb.AppendLine(String.Format("Black Lv = {0:0.000}; channel scale at full level R = {1:0.000}, G = {2:0.000}, B = {3:0.000}", K(1), Ymax * u(0) - kb(0), Ymax * u(1) - kb(1), Ymax * u(2) - kb(2)))
            sb.AppendLine("Index" & vbTab & "R" & vbTab & "G" & vbTab & "B")
            For I = 1 To LUT_LENGTH
                sb.AppendLine((I - 1) & vbTab & R(I) & vbTab & G(I) & vbTab & B(I))
            Next
            Msg = sb.ToString
            Return True
        End Function

        Private Shared Function Comp(ByVal V As sXYZ, ByVal I As Integer) As Double
            Return If(I = 0, V.X, If(I = 1, V.Y, V.Z))
        End Function

        ''' <summary>Normalized response of channel C at drive D, a local power law between samples.</summary>
        Private Function Resp(ByVal C As Integer, ByVal D As Double) As Double
            Dim Dv() As Double = m_Drive(C), Fv() As Double = m_Resp(C)
            Dim N As Integer = Dv.Length - 1, J As Integer = 0
            If D <= Dv(0) Then Return Fv(0) * If(Dv(0) > 0, (Math.Max(D, 0) / Dv(0)) ^ REF_NATIVE_GAMMA, 1)
            If D >= Dv(N) Then Return Fv(N)
            While Dv(J + 1) < D
                J += 1
            End While
            If Dv(J) > 0 And Fv(J) > 0 Then
                Return Fv(J) * (D / Dv(J)) ^ (Math.Log(Fv(J + 1) / Fv(J)) / Math.Log(Dv(J + 1) / Dv(J)))
            End If
            ' From black to the first level: the exponent of the next span, between 1 and 4.
            Dim E As Double = REF_NATIVE_GAMMA
            If J + 2 <= N AndAlso Dv(J + 1) > 0 AndAlso Fv(J + 1) > 0 Then
                E = Math.Max(1, Math.Min(4, Math.Log(Fv(J + 2) / Fv(J + 1)) / Math.Log(Dv(J + 2) / Dv(J + 1))))
            End If
            Return Fv(J) + (Fv(J + 1) - Fv(J)) * ((D - Dv(J)) / (Dv(J + 1) - Dv(J))) ^ E
        End Function

        Private Function InverseResp(ByVal C As Integer, ByVal A As Double) As Double
            Dim Lo As Double = 0, Hi As Double = m_Drive(C)(m_Drive(C).Length - 1)
            If A <= Resp(C, 0) Then Return 0
            For I As Integer = 1 To 40
                Dim M As Double = (Lo + Hi) / 2
                If Resp(C, M) < A Then Lo = M Else Hi = M
            Next
            Return (Lo + Hi) / 2
        End Function

        ''' <summary>Solves M * v = b for a 3x3 M by Cramer's rule; Nothing when M is singular.</summary>
        Private Shared Function Solve3(ByVal M(,) As Double, ByVal V() As Double) As Double()
            Dim D As Double = Det3(M, -1, Nothing)
            If Math.Abs(D) < 1.0E-12 Then Return Nothing
            Dim X(2) As Double
            For C As Integer = 0 To 2
                X(C) = Det3(M, C, V) / D
            Next
            Return X
        End Function

        Private Shared Function Det3(ByVal M(,) As Double, ByVal Col As Integer, ByVal V() As Double) As Double
            Dim A(2, 2) As Double
            For I As Integer = 0 To 2
                For J As Integer = 0 To 2
                    A(I, J) = If(J = Col, V(I), M(I, J))
                Next
            Next
            Return A(0, 0) * (A(1, 1) * A(2, 2) - A(1, 2) * A(2, 1)) - A(0, 1) * (A(1, 0) * A(2, 2) - A(1, 2) * A(2, 0)) + A(0, 2) * (A(1, 0) * A(2, 1) - A(1, 1) * A(2, 0))
        End Function

        ''' <summary>Step that removes an x error at gray Level (0..255), keeping y and luminance.</summary>
        Public Sub GetXDeltaGammaValue(ByVal Level As Integer, ByVal DeltaX As Single, ByRef Delta As sColor, Optional ByVal Qa_BitCount As Short = DEFAULT_QA_BITS)
            Delta = DeltaGamma(Level, DeltaX, 0, Qa_BitCount)
        End Sub

        ''' <summary>Step that removes a y error at gray Level (0..255), keeping x and luminance.</summary>
        Public Sub GetYDeltaGammaValue(ByVal Level As Integer, ByVal DeltaY As Single, ByRef Delta As sColor, Optional ByVal Qa_BitCount As Short = DEFAULT_QA_BITS)
            Delta = DeltaGamma(Level, 0, DeltaY, Qa_BitCount)
        End Sub

        ''' <summary>Step that removes both errors; an axis already inside its error range is left.</summary>
        Public Sub GetXYDeltaGammaValue(ByVal Level As Integer, ByVal DeltaX As Single, ByVal DeltaY As Single, ByRef Delta As sColor, Optional ByVal Qa_BitCount As Short = DEFAULT_QA_BITS)
            Delta = DeltaGamma(Level, If(Math.Abs(DeltaX) >= ERROR_RANGE_X, DeltaX, 0), If(Math.Abs(DeltaY) >= ERROR_RANGE_Y, DeltaY, 0), Qa_BitCount)
        End Sub

        ''' <summary>
        ''' Relative luminance change per channel that moves x,y by -dx,-dy at constant luminance
        ''' (x too high lowers red and raises blue; y too high lowers green), turned into a table
        ''' step on a Qa_BitCount-bit scale through the native gamma at the level's drive.
        ''' </summary>
        Private Function DeltaGamma(ByVal Level As Integer, ByVal dx As Double, ByVal dy As Double, ByVal Bits As Short) As sColor
            Dim Share() As Double = Solve3(PrimaryMatrix(), {m_RefWhite(0) / m_RefWhite(1), 1, (1 - m_RefWhite(0) - m_RefWhite(1)) / m_RefWhite(1)})
            Dim S As Double = 0, Jac(2, 2) As Double, C As Integer
            For C = 0 To 2
                S += Share(C) / m_RefPrim(C, 1)
            Next
            For C = 0 To 2
                Jac(0, C) = Share(C) * (m_RefPrim(C, 0) - m_RefWhite(0)) / (m_RefPrim(C, 1) * S)
                Jac(1, C) = Share(C) * (m_RefPrim(C, 1) - m_RefWhite(1)) / (m_RefPrim(C, 1) * S)
                Jac(2, C) = Share(C)
            Next
            Dim E() As Double = Solve3(Jac, {-dx, -dy, 0})
            m_nFullScale = (1 << Bits) - 1
            Dim Stp As Double = Math.Max(Level, 1) / 255.0 * m_nFullScale / REF_NATIVE_GAMMA
            Dim D As sColor
            D.Red = CInt(Math.Round(E(0) * Stp))
            D.Green = CInt(Math.Round(E(1) * Stp))
            D.Blue = CInt(Math.Round(E(2) * Stp))
            Return D
        End Function

        ''' <summary>XYZ of the reference primaries at unit luminance, one column each.</summary>
        Private Shared Function PrimaryMatrix() As Double(,)
            Dim M(2, 2) As Double
            For C As Integer = 0 To 2
                M(0, C) = m_RefPrim(C, 0) / m_RefPrim(C, 1)
                M(1, C) = 1
                M(2, C) = (1 - m_RefPrim(C, 0) - m_RefPrim(C, 1)) / m_RefPrim(C, 1)
            Next
            Return M
        End Function

        ''' <summary>
        ''' Adds Delta to the window GammaValue_Adj(0..Y), which holds table entries Offset..Offset+Y,
        ''' keeping each entry within the scale of the last step computed.
        ''' </summary>
        Public Sub AdjustGammaTable(ByVal Offset As Integer, ByVal Y As Integer, ByRef GammaValue_Adj() As sColor, ByVal Delta As sColor)
            For I As Integer = 0 To Math.Min(Y, GammaValue_Adj.Length - 1)
                GammaValue_Adj(I).Red = Math.Max(0, Math.Min(m_nFullScale, GammaValue_Adj(I).Red + Delta.Red))
                GammaValue_Adj(I).Green = Math.Max(0, Math.Min(m_nFullScale, GammaValue_Adj(I).Green + Delta.Green))
                GammaValue_Adj(I).Blue = Math.Max(0, Math.Min(m_nFullScale, GammaValue_Adj(I).Blue + Delta.Blue))
            Next
        End Sub

        ''' <summary>Least-squares line Lv = m * PWM + b through the first Count points.</summary>
        Public Sub SetBacklightCurveCoefficient(ByVal Count As Integer, ByRef PWM() As Single, ByRef Lv() As Single)
            Dim Sx As Double = 0, Sy As Double = 0, Sxx As Double = 0, Sxy As Double = 0
            For I As Integer = 0 To Count - 1
                Sx += PWM(I) : Sy += Lv(I) : Sxx += CDbl(PWM(I)) * PWM(I) : Sxy += CDbl(PWM(I)) * Lv(I)
            Next
            Dim D As Double = Count * Sxx - Sx * Sx
            BLCurve_m = If(D = 0, 0, (Count * Sxy - Sx * Sy) / D)
            BLCurve_b = (Sy - BLCurve_m * Sx) / Count
        End Sub

        ''' <summary>PWM (0..255) that the line Lv = m * PWM + b gives for TargetLv; 0 for a flat line.</summary>
        Public Function CalculatePWMValue(ByVal TargetLv As Single, ByVal m As Single, ByVal b As Single) As Integer
            If m = 0 Then Return 0
            Return CInt(Math.Max(0, Math.Min(255, Math.Round((TargetLv - b) / m))))
        End Function
    End Class
End Namespace
