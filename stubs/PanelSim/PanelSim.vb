' Stand-in for the TV wall that Venus calibrates: the monitors on the RS-232 line that
' cls_CustomerPort drives in user mode. A console program on one end of a pty pair: it answers the
' frames of the monitors named on the command line, keeps each monitor's state, and after every frame
' writes the light that the monitor last addressed emits ("X Y Z", cd/m2) to the file that the meter
' stand-in (stubs/i1d3Dll) reads: $PANELSIM_XYZ, by default PanelSim.xyz in the temp folder.
' Usage: mono PanelSim.exe [pty, default /tmp/ttyVenusB] [monitor IDs: 1-3 or 1 2 3, default 1-3]
Module PanelSim
    ''' <summary>
    ''' LUT full scale: 10-bit levels widened as Cal_ProduceLUT widens them (value * 16 Or 15).
    ''' </summary>
    Private Const LUT_MAX As Integer = 16383
    Private Const LUT_SIZE As Integer = 1024
    Private Const ID_ALL As Integer = 99
    Private ReadOnly PrimaryXY(,) As Double = {{0.64, 0.33}, {0.3, 0.6}, {0.15, 0.06}}
    ''' <summary>
    ''' Share of white luminance per primary that gives a D65 white with equal channel strengths.
    ''' </summary>
    Private ReadOnly PrimaryY() As Double = {0.2126, 0.7152, 0.0722}

    Private m_Monitors As New SortedDictionary(Of Integer, Monitor)
    Private m_Last As Monitor
    Private m_XYZPath As String
    Private m_Start As DateTime = DateTime.Now
    Private m_Out As FileStream

    Private Class Monitor
        Public ID As Integer
        Public Name As String
        ''' <summary>
        ''' Registers by function code (cls_ColorCalibration.USER_*); 33 and 36 are answered apart.
        ''' </summary>
        Public Reg As New Dictionary(Of Integer, Integer)
        ''' <summary>
        ''' Per CT select (0 cool, 1 neutral, 2 warm, 3 custom): R, G, B x 1024 entries.
        ''' </summary>
        Public Lut(3)(,) As Integer
        ''' <summary>
        ''' Per CT select: 4 rows x 3, 256 = 1.0; output row r takes input column c. Row 3 is kept
        ''' and read back but does not act on the light.
        ''' </summary>
        Public Matrix(3)(,) As Integer
        Public Gamma(2) As Double
        Public Strength(2) As Double
        Public Lmax As Double
        Public PowerOnStart As Integer

        Public Sub New(ByVal nID As Integer)
            ID = nID
            Name = "VM55-" & nID.ToString("00")
            Dim defaults() As Integer = {1, 50, 2, 50, 4, 50, 5, 1, 6, 128, 7, 128, 8, 128, 9, 128, 10, 128, 11, 128, 12, 2,
                                         14, 255, 15, 45, 17, 255, 18, 1, 21, 31000 + nID, 24, 100, 25, nID, 34, 220}
            For i As Integer = 0 To defaults.Length - 1 Step 2
                Reg(defaults(i)) = defaults(i + 1)
            Next
            For ct As Integer = 0 To 3
                Lut(ct) = LinearLut()
                Matrix(ct) = New Integer(,) {{256, 0, 0}, {0, 256, 0}, {0, 0, 256}, {0, 0, 0}}
            Next
            ' Each monitor differs a little, and its native white is bluer than 6500 K.
            Gamma(0) = 2.25 + 0.04 * ((nID Mod 3) - 1)
            Gamma(1) = 2.2 + 0.04 * ((nID Mod 3) - 1)
            Gamma(2) = 2.14 + 0.04 * ((nID Mod 3) - 1)
            Strength(0) = 0.93 - 0.01 * (nID Mod 3)
            Strength(1) = 1.0
            Strength(2) = 1.07 + 0.02 * (nID Mod 4)
            Lmax = 300 + 10 * (nID Mod 4)
            ' Minutes on at start: monitor 1 (28) is still under a 30-minute warm-up.
            PowerOnStart = 24 + 4 * nID
        End Sub

        Public Function Register(ByVal nCode As Integer) As Integer
            Dim nValue As Integer = 0
            Reg.TryGetValue(nCode, nValue)
            Return nValue
        End Function

        Public ReadOnly Property CT() As Integer
            Get
                Return Math.Max(0, Math.Min(3, Register(12)))
            End Get
        End Property
    End Class

    Private Function LinearLut() As Integer(,)
        Dim table(2, LUT_SIZE - 1) As Integer
        For c As Integer = 0 To 2
            For i As Integer = 0 To LUT_SIZE - 1
                table(c, i) = CInt(Math.Round(i * LUT_MAX / (LUT_SIZE - 1)))
            Next
        Next
        Return table
    End Function

    Sub Main(ByVal args() As String)
        Dim strPort As String = "/tmp/ttyVenusB"
        Dim ids As New List(Of Integer)
        Dim buf(511) As Byte
        Dim inBuf As New List(Of Byte)
        Dim n As Integer

        For Each arg As String In args
            If arg.Trim("0123456789,-".ToCharArray()) <> "" Then
                strPort = arg
            Else
                For Each part As String In arg.Split(","c)
                    If part.Contains("-") Then
                        For i As Integer = CInt(part.Split("-"c)(0)) To CInt(part.Split("-"c)(1))
                            ids.Add(i)
                        Next
                    ElseIf part <> "" Then
                        ids.Add(CInt(part))
                    End If
                Next
            End If
        Next
        If ids.Count = 0 Then ids.AddRange(New Integer() {1, 2, 3})
        For Each i As Integer In ids
            If i >= 1 And i < ID_ALL Then m_Monitors(i) = New Monitor(i)
        Next
        m_Last = m_Monitors.Values.First()

        m_XYZPath = Environment.GetEnvironmentVariable("PANELSIM_XYZ")
        If String.IsNullOrEmpty(m_XYZPath) Then m_XYZPath = Path.Combine(Path.GetTempPath(), "PanelSim.xyz")

        Dim rd As New FileStream(strPort, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        m_Out = New FileStream(strPort, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        WriteXYZ()
        Dim sigThread As New Threading.Thread(AddressOf WaitForSignal)
        sigThread.IsBackground = True
        sigThread.Start()
        Console.WriteLine("PanelSim on " & strPort & ", monitors " & String.Join(" ", m_Monitors.Keys) & ", light in " & m_XYZPath)

        Try
            Do
                n = rd.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                inBuf.AddRange(buf.Take(n))
                ParseFrames(inBuf)
            Loop
        Catch ex As IOException
            Console.WriteLine("pty closed: " & ex.Message)
        Finally
            File.Delete(m_XYZPath)
        End Try
    End Sub

    ''' <summary>
    ''' SIGTERM or SIGINT: the light file goes with the panel.
    ''' </summary>
    Private Sub WaitForSignal()
        UnixSignal.WaitAny(New UnixSignal() {New UnixSignal(Mono.Unix.Native.Signum.SIGTERM), New UnixSignal(Mono.Unix.Native.Signum.SIGINT)})
        File.Delete(m_XYZPath)
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Frame length from its head: gamma frames (252) carry their node count at byte 7 (a GET asks
    ''' with 13 bytes), matrix frames (80) are 33 bytes or 10 for a GET, and the others follow
    ''' byte 0 = 48 + length - 1 ('&lt;' 13 bytes, '8' 9 bytes). Every frame ends with 13; anything
    ''' else is dropped a byte at a time.
    ''' </summary>
    Private Sub ParseFrames(ByVal inBuf As List(Of Byte))
        Dim nLen As Integer
        Do While inBuf.Count >= 5
            If inBuf(4) = &HE4 And inBuf(0) = 252 Then
                If inBuf(3) = &H67 Then
                    nLen = 13
                ElseIf inBuf.Count >= 8 Then
                    nLen = 10 + 6 * inBuf(7) + 3
                Else
                    Exit Do
                End If
            ElseIf inBuf(4) = &HE4 And inBuf(0) = 80 Then
                nLen = If(inBuf(3) = &H67, 10, 33)
            Else
                nLen = inBuf(0) - 47
            End If
            If nLen < 8 Or nLen > 1600 Then
                inBuf.RemoveAt(0)
                Continue Do
            End If
            If inBuf.Count < nLen Then Exit Do
            If inBuf(nLen - 1) <> 13 Then
                inBuf.RemoveAt(0)
                Continue Do
            End If
            Dim frame() As Byte = inBuf.GetRange(0, nLen).ToArray()
            inBuf.RemoveRange(0, nLen)
            DoFrame(frame)
        Loop
    End Sub

    Private Sub DoFrame(ByVal f() As Byte)
        Dim nID As Integer = (f(1) - 48) * 10 + (f(2) - 48)
        Dim targets As New List(Of Monitor)
        Dim replier As Monitor = Nothing
        Dim strLog As String
        Dim reply() As Byte = Nothing

        If nID = ID_ALL Then
            targets.AddRange(m_Monitors.Values)
        ElseIf m_Monitors.ContainsKey(nID) Then
            targets.Add(m_Monitors(nID))
            m_Last = m_Monitors(nID)
        End If
        strLog = nID.ToString("00") & " "
        If targets.Count = 0 Then
            Console.WriteLine(strLog & "not on the wall, no answer")
            Return
        End If
        ' On a broadcast every monitor acts and the first one answers.
        replier = targets(0)

        If f(4) <> &HE4 Then
            strLog &= "custom frame " & BitConverter.ToString(f) & ", no answer"
        ElseIf f(0) = 252 Then
            strLog &= DoGamma(f, targets, replier, reply)
        ElseIf f(0) = 80 Then
            strLog &= DoMatrix(f, targets, replier, reply)
        ElseIf f(3) = &H73 Then
            For Each m As Monitor In targets
                SetRegister(m, f(5), f(6))
            Next
            strLog &= "SET " & f(5) & " = " & f(6)
            reply = New Byte() {55, 0, 0, &H73, &HE4, f(5), f(6), 13}
        Else
            strLog &= DoGet(f(5), replier, reply)
        End If

        If reply IsNot Nothing Then
            reply(1) = 48 + replier.ID \ 10
            reply(2) = 48 + replier.ID Mod 10
            m_Out.Write(reply, 0, reply.Length)
            m_Out.Flush()
        End If
        Dim xyz() As Double = WriteXYZ()
        Console.WriteLine(strLog & String.Format(CultureInfo.InvariantCulture, "  | {0:00} Y={1:0.00} xy=({2:0.0000},{3:0.0000})",
                                                 m_Last.ID, xyz(1), xyz(0) / (xyz(0) + xyz(1) + xyz(2)), xyz(1) / (xyz(0) + xyz(1) + xyz(2))))
    End Sub

    Private Sub SetRegister(ByVal m As Monitor, ByVal nCode As Integer, ByVal nValue As Integer)
        Select Case nCode
            Case 12
                ' Custom CT (3) is the linear-gamma state that calibration starts from.
                If nValue = 3 Then m.Lut(3) = LinearLut()
            Case 13
                ' Backlight: the same OSD backlight (0..100) as code 24.
                nCode = 24
            Case 22
                ' Save to NVRAM: the LUT of the CT on screen becomes the preset of the CT mapping
                ' (cls_ColorCalibration.CTMappingType): D6500 warm, D9300 neutral, D11000 cool.
                Dim nPreset As Integer = Array.IndexOf(New Integer() {7, 6, 4}, nValue)
                If nPreset >= 0 And nPreset <> m.CT Then m.Lut(nPreset) = CType(m.Lut(m.CT).Clone(), Integer(,))
        End Select
        m.Reg(nCode) = nValue
    End Sub

    ''' <summary>
    ''' A number comes back in bytes 6 (low) and 7 (high) of 13 bytes; the model name (36) as text in
    ''' bytes 6..21 of 23 bytes.
    ''' </summary>
    Private Function DoGet(ByVal nCode As Integer, ByVal m As Monitor, ByRef reply() As Byte) As String
        Dim nValue As Integer
        If nCode = 36 Then
            reply = New Byte(22) {}
            reply(0) = 70
            reply(3) = &H67
            reply(4) = &HE4
            reply(5) = nCode
            Text.Encoding.ASCII.GetBytes(m.Name, 0, Math.Min(16, m.Name.Length), reply, 6)
            reply(22) = 13
            Return "GET " & nCode & " -> " & m.Name
        End If
        Select Case nCode
            Case 33
                nValue = m.PowerOnStart + CInt(Math.Floor((DateTime.Now - m_Start).TotalMinutes))
            Case 13
                nValue = m.Register(24)
            Case Else
                nValue = m.Register(nCode)
        End Select
        reply = New Byte() {60, 0, 0, &H67, &HE4, nCode, nValue And &HFF, (nValue >> 8) And &HFF, 0, 0, 0, 0, 13}
        Return "GET " & nCode & " -> " & nValue
    End Function

    ''' <summary>
    ''' Gamma nodes (6 bytes each, R G B low byte first, from byte 10) for the LUT of the CT on screen.
    ''' A SET whose checksum (sum of bytes 5..length-3) is wrong gets no answer.
    ''' </summary>
    Private Function DoGamma(ByVal f() As Byte, ByVal targets As List(Of Monitor), ByVal replier As Monitor, ByRef reply() As Byte) As String
        Dim nCount As Integer = f(7)
        Dim nOffset As Integer = f(8) Or (CInt(f(9)) << 8)
        Dim sum As Integer = 0
        Dim i As Integer
        Dim c As Integer

        If f(3) = &H73 Then
            For i = 5 To f.Length - 3
                sum += f(i)
            Next
            If (sum And &HFF) <> f(f.Length - 2) Then Return "LUT SET @" & nOffset & ": bad checksum, no answer"
            For Each m As Monitor In targets
                For i = 0 To nCount - 1
                    If nOffset + i >= LUT_SIZE Then Exit For
                    For c = 0 To 2
                        m.Lut(m.CT)(c, nOffset + i) = f(10 + i * 6 + c * 2) Or (CInt(f(11 + i * 6 + c * 2)) << 8)
                    Next
                Next
            Next
            reply = New Byte() {55, 0, 0, &H73, &HE4, f(5), f(6), 13}
            Return "LUT SET CT" & replier.CT & " @" & nOffset & " x" & nCount
        End If
        reply = New Byte(10 + 6 * nCount + 2) {}
        Array.Copy(f, reply, 10)
        reply(3) = &H67
        For i = 0 To nCount - 1
            For c = 0 To 2
                Dim nValue As Integer = If(nOffset + i < LUT_SIZE, replier.Lut(replier.CT)(c, nOffset + i), 0)
                reply(10 + i * 6 + c * 2) = nValue And &HFF
                reply(11 + i * 6 + c * 2) = (nValue >> 8) And &HFF
            Next
        Next
        For i = 5 To reply.Length - 3
            sum += reply(i)
        Next
        reply(reply.Length - 2) = sum And &HFF
        reply(reply.Length - 1) = 13
        Return "LUT GET CT" & replier.CT & " @" & nOffset & " x" & nCount
    End Function

    ''' <summary>
    ''' 4 rows x 3 values, low byte first, from byte 7; byte 6 is the CT select.
    ''' </summary>
    Private Function DoMatrix(ByVal f() As Byte, ByVal targets As List(Of Monitor), ByVal replier As Monitor, ByRef reply() As Byte) As String
        Dim nCT As Integer = f(6)
        Dim strRows As String = ""
        If nCT > 3 Then Return "3x3 CT" & nCT & ": no such CT, no answer"
        If f(3) = &H73 Then
            For Each m As Monitor In targets
                For r As Integer = 0 To 3
                    For c As Integer = 0 To 2
                        m.Matrix(nCT)(r, c) = f(7 + r * 6 + c * 2) Or (CInt(f(8 + r * 6 + c * 2)) << 8)
                    Next
                Next
            Next
            reply = New Byte() {55, 0, 0, &H73, &HE4, f(5), f(6), 13}
        Else
            reply = New Byte(32) {}
            Array.Copy(f, reply, 7)
            For r As Integer = 0 To 3
                For c As Integer = 0 To 2
                    reply(7 + r * 6 + c * 2) = replier.Matrix(nCT)(r, c) And &HFF
                    reply(8 + r * 6 + c * 2) = (replier.Matrix(nCT)(r, c) >> 8) And &HFF
                Next
            Next
            reply(32) = 13
        End If
        For r As Integer = 0 To 2
            strRows &= " " & replier.Matrix(nCT)(r, 0) & "," & replier.Matrix(nCT)(r, 1) & "," & replier.Matrix(nCT)(r, 2)
        Next
        Return "3x3 " & If(f(3) = &H73, "SET", "GET") & " CT" & nCT & strRows
    End Function

    ''' <summary>
    ''' Light of a monitor, XYZ in cd/m2. Internal pattern (register 18 = 0): colour 16 (0 W, 1 R,
    ''' 2 G, 3 B) at level 17; otherwise the external source shows white. Per channel the signal
    ''' goes through contrast (2), gain (9..11), offset (6..8) and brightness (1), then the LUT of
    ''' the CT on screen, the native power curve, the 3x3 matrix of that CT, the channel's primary,
    ''' and the backlight: PWM = min (15) + (max (14) - min) * backlight (24) / 100, luminance
    ''' scaled by PWM / 255. A black leak of 1/1500 of white comes on top.
    ''' </summary>
    Private Function Emit(ByVal m As Monitor) As Double()
        Dim s(2) As Double
        Dim d(2) As Double
        Dim xyz(2) As Double
        Dim table(,) As Integer = m.Lut(m.CT)
        Dim v As Double
        Dim i As Integer

        For c As Integer = 0 To 2
            If m.Register(18) <> 0 Then
                s(c) = 1
            ElseIf m.Register(16) = 0 Or m.Register(16) = c + 1 Then
                s(c) = m.Register(17) / 255
            End If
            v = s(c) * (m.Register(2) / 50) * (m.Register(9 + c) / 128) + (m.Register(6 + c) - 128) / 512 + (m.Register(1) - 50) / 200
            v = Math.Max(0, Math.Min(1, v)) * (LUT_SIZE - 1)
            i = Math.Min(CInt(Math.Floor(v)), LUT_SIZE - 2)
            v = (table(c, i) + (v - i) * (table(c, i + 1) - table(c, i))) / LUT_MAX
            d(c) = Math.Max(0, Math.Min(1, v)) ^ m.Gamma(c)
        Next
        Dim fScale As Double = m.Lmax * (m.Register(15) + (m.Register(14) - m.Register(15)) * m.Register(24) / 100) / 255
        For r As Integer = 0 To 2
            v = 0
            For c As Integer = 0 To 2
                v += m.Matrix(m.CT)(r, c) * d(c) / 256
            Next
            Dim fY As Double = Math.Max(0, Math.Min(1, v)) * m.Strength(r) * PrimaryY(r) * fScale
            xyz(0) += fY * PrimaryXY(r, 0) / PrimaryXY(r, 1)
            xyz(1) += fY
            xyz(2) += fY * (1 - PrimaryXY(r, 0) - PrimaryXY(r, 1)) / PrimaryXY(r, 1)
        Next
        xyz(0) += fScale / 1500 * 0.9505
        xyz(1) += fScale / 1500
        xyz(2) += fScale / 1500 * 1.089
        Return xyz
    End Function

    ''' <summary>
    ''' Writes the light of the monitor last addressed, replacing the file in one step so the meter
    ''' never reads half a line.
    ''' </summary>
    Private Function WriteXYZ() As Double()
        Dim xyz() As Double = Emit(m_Last)
        Dim strTmp As String = m_XYZPath & ".tmp"
        File.WriteAllText(strTmp, String.Format(CultureInfo.InvariantCulture, "{0:0.0000} {1:0.0000} {2:0.0000}", xyz(0), xyz(1), xyz(2)))
        If File.Exists(m_XYZPath) Then
            File.Replace(strTmp, m_XYZPath, Nothing)
        Else
            File.Move(strTmp, m_XYZPath)
        End If
        Return xyz
    End Function
End Module
