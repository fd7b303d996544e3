' Talks to a display's user-mode serial protocol through the cls_ComPortServ interface, building
' binary frames addressed to the monitor given by Venus.GetCmdMonitorID. Initial must accept the
' user-mode source first, since it stores the port that SendCommand opens on first use. Frames
' share a layout: command byte, two ASCII digits of the monitor ID, get/set, type and class bytes,
' data, zero filler, then Venus.m_FWRun (plus a checksum for gamma writes) and a carriage return.
' PatternOut and SetInternalPattern drive the built-in test pattern through register writes.
' RecoverRS232 replays an interrupted command from the _Tmp fields.
Option Explicit On
Imports System.Text.Encoding
Partial Public Class cls_CustomerPort
    Implements cls_ComPortServ
    Private Const RECEIVE_SET_LUTPACKTET_LEGTH_MAX As Integer = 8
    Private Const SEND_GET_LUTPACKTET_LEGTH_MAX As Integer = 13
    Private Const RETRY_MAX As Integer = 2
    Private Const GAMUT_TABLE_LENGTH_MAX As Integer = 33 '32 Node + CRC
    Private Const SEND_GET_GAMUT_TABLE_LENGTH_MAX As Integer = 10
    Public mMSCom As IO.Ports.SerialPort
    Private m_ErrMsg As String
    Private m_SourceSel As Short
    Private m_OpCodeValue_Tmp As Integer
    Private m_OpCodeType_Tmp As Integer

    ''' <summary>
    ''' Indices 0 to 31 give room for 32 gamma nodes; RecoverRS232 passes these saved values back to
    ''' the LUT calls when replaying.
    ''' </summary>
    Private m_GaValue_Tmp(31) As ColorCalibration.sColor
    Private m_GaOffset_Tmp As UInt32
    Private m_CRC_Num_Tmp As Short
    Private m_Ga_Num_Tmp As Short
    Private m_Ga_Length_Tmp As UInt32

    Private m_GamutMatrix_Tmp(,) As UInt16
    Private m_CTSelection_Tmp As UInt16

    Public WaitInterval As Short
    Public WaitTimes As Short
    Public LastSource As Short

    'for resend PC cmd
    Public Enum RecoverCmd_t As UInt16
        ''' <summary>
        ''' Selects which saved command RecoverRS232 replays; members take the values 0 to 5 in
        ''' declaration order.
        ''' </summary>
        SetNormal
        GetNormal
        SetLut
        GetLut
        SetGamut
        GetGamut
    End Enum

    Private bIsInitial As Boolean
    ''' <summary>
    ''' 255 is outside the colour indices 0 to 3, so the first PatternOut call, and the first one
    ''' after switching monitor, always sends the colour.
    ''' </summary>
    Private LastColor As Byte = 255
    Private LastColorID As Integer
    ''' <summary>
    ''' Records the class byte of the frame built last: SetPayload copies its argument,
    ''' SetGammaPayload stores 23, and Set3x3MatrixPayload leaves it as it was.
    ''' </summary>
    Private ColorCodeClass As Byte = &H0

    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="Sleep", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub Sleep(ByVal dwMilliseconds As Integer)
    End Sub

    Public Sub New()
    End Sub
    Public Sub Initial(ByVal SourceSel As Object, ByRef MyCom As Object) Implements cls_ComPortServ.Initial
        ' Any other source only records the error; the port and settings stay as they were.
        If SourceSel <> cls_ColorCalibration.SourceSelType.ST_UserMode Then
            m_ErrMsg = "Error! Source is Customer!!"
        Else
            ' The port is stored but not opened here; SendCommand opens it when it is first
            ' needed.
            mMSCom = MyCom
            m_ErrMsg = ""
            WaitInterval = 100
            WaitTimes = 30000
            m_SourceSel = SourceSel
            bIsInitial = True
        End If
    End Sub
    Public Sub Wait(ByVal Msec As Short) Implements cls_ComPortServ.Wait
        If Msec <= 0 Then Exit Sub
        System.Windows.Forms.Application.DoEvents()
        Sleep(Msec)
    End Sub

    Public ReadOnly Property GetMsg() As String Implements cls_ComPortServ.GetMsg
        Get
            GetMsg = m_ErrMsg
        End Get
    End Property

    Public Sub SetInternalPattern(ByVal bEnable As Boolean) Implements cls_ComPortServ.SetInternalPattern
        ' Writing 0 to USER_PATTERN_EN is the enabling step, which is why PatternOut runs this
        ' branch whenever it reads back a non-zero value.
        If (bEnable = True) Then
            SETFunction(&H1S, cls_ColorCalibration.USER_PATTERN_NOSOURCE)
            SETFunction(&H0S, cls_ColorCalibration.USER_PATTERN_EN)
            Wait(2000)  'wait for fw update internal pattern table
            ' The level is reset to 0 only after the two-second wait, so the pattern starts at
            ' level 0.
            SETFunction(&H0S, cls_ColorCalibration.USER_PATTERN_LEVEL)
            If Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name() = "PH550" Then 'PH550 has no internal pattern, need set cmd 0x29 to 00
                SETFunction(&H0S, &H29S)
            End If
        Else
            SETFunction(&H0S, cls_ColorCalibration.USER_PATTERN_NOSOURCE)
            SETFunction(&H1S, cls_ColorCalibration.USER_PATTERN_EN)
            If Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name() = "PH550" Then 'PH550 has no internal pattern, need get cmd 0x29
                ' 41 is &H29, the same register the enable branch writes; here it is set to 1 only
                ' when it reads back 0.
                If (GETFunction(41) = &H0S) Then SETFunction(&H1S, &H29S)
            End If
        End If

    End Sub
    Public Sub PatternOut(ByVal Color As Integer, ByVal Level As Integer) Implements cls_ComPortServ.PatternOut
        ' The colour kept is the one of the monitor addressed last; another monitor gets its own.
        If LastColorID <> Venus.GetCmdMonitorID Then LastColor = 255
        LastColorID = Venus.GetCmdMonitorID
        ' Reads the enable register on every call. A non-zero value runs the full enable sequence,
        ' including its 2 s wait, before the colour is set.
        If (GETFunction(cls_ColorCalibration.USER_PATTERN_EN) <> 0S) Then
            SetInternalPattern(True)
        End If

        ' A colour equal to LastColor sends nothing, so repeated calls for one colour cost only
        ' the level write. Indices outside 0 to 3 send no colour and leave LastColor unchanged.
        Select Case Color
            Case 0 'Wite
                If LastColor <> Color Then
                    SETFunction(&H0S, cls_ColorCalibration.USER_PATTERN_COLOR)
                    LastColor = Color
                End If
            Case 1 'Red
                If LastColor <> Color Then
                    SETFunction(&H1S, cls_ColorCalibration.USER_PATTERN_COLOR)
                    LastColor = Color
                End If
            Case 2 'Green
                If LastColor <> Color Then
                    SETFunction(&H2S, cls_ColorCalibration.USER_PATTERN_COLOR)
                    LastColor = Color
                End If
            Case 3 'Blue
                If LastColor <> Color Then
                    SETFunction(&H3S, cls_ColorCalibration.USER_PATTERN_COLOR)
                    LastColor = Color
                End If
        End Select

        ' The level is sent on every call and passed as given, without scaling.
        SETFunction(Level, cls_ColorCalibration.USER_PATTERN_LEVEL)

    End Sub
    Public Sub SETCusFunction(ByRef SetValue() As Byte) Implements cls_ComPortServ.SETCusFunction
        SendCommand(SetValue)
    End Sub

    ''' <summary>
    ''' Fills only frames whose command code is &amp;HE4; for any other code the Code array is left
    ''' untouched. Code is sized by the caller and needs at least 9 bytes so that the trailer does
    ''' not land on the value byte.
    ''' </summary>
    Private Sub SetPayload(ByVal Length As Byte, ByVal CmdType As Byte, ByVal CmdCode As Byte, ByVal CodeClass As Byte, ByRef Value As Byte, ByRef Code() As Byte)
        Dim iIndex As Integer = 0
        Dim SlaveAddr(1) As Integer
        ' The monitor ID is split into decimal digits, each sent as ASCII: ID 23 gives tens 2 and
        ' units 3, stored as 50 and 51.
        SlaveAddr(1) = CInt(Math.Floor(Venus.GetCmdMonitorID / 10))
        SlaveAddr(0) = Venus.GetCmdMonitorID Mod 10
        If CmdCode = &HE4 Then
            Code(0) = Length
            Code(1) = 48 + SlaveAddr(1)
            Code(2) = 48 + SlaveAddr(0)

            Code(3) = CmdType
            Code(4) = CmdCode

            Code(5) = CodeClass
            Code(6) = Value
            ColorCodeClass = CodeClass

            'Reserved
            For iIndex = 7 To Code.Length - 3
                Code(iIndex) = 0
            Next

            Code(Code.Length - 2) = Venus.m_FWRun
            Code(Code.Length - 1) = 13
        End If
    End Sub
    ''' <summary>
    ''' Builds a gamma LUT frame into the caller-sized Code array. For a write (CmdType &amp;H73,
    ''' ASCII s), each node takes 6 bytes from index 10: red, green and blue, each low byte first.
    ''' Reads carry only the 10-byte header.
    ''' </summary>
    Private Sub SetGammaPayload(ByVal CmdType As Byte, ByRef Gamma_Curve_Num As UInt16, ByRef Gama_Node_Offset As UInt16, ByRef GammaValue() As ColorCalibration.sColor, ByRef Code() As Byte)
        Dim OpCode As Integer = &HFC 'SET, 5 Byte
        Dim OpCodeType As Integer = &HE4
        Dim OpCodeClass As Integer = 23 'GAMMA_N_GAMUT
        Dim i As Integer = 0
        Dim cIndex As Short = 0
        Dim SlaveAddr(1) As Integer
        SlaveAddr(1) = CInt(Math.Floor(Venus.GetCmdMonitorID / 10))
        SlaveAddr(0) = Venus.GetCmdMonitorID Mod 10
        Dim sum As UInt64 = 0
        Dim Gamma_Payload_Start As Short = 10

        Code(0) = OpCode 'Cmd
        Code(1) = 48 + SlaveAddr(1) 'CID[2]
        Code(2) = 48 + SlaveAddr(0) 'CID[1]
        Code(3) = CmdType 'Get/Set
        Code(4) = OpCodeType ' Type

        Code(5) = OpCodeClass ' Class

        Code(6) = Gamma_Curve_Num 'CN, CRGB
        Code(7) = GammaValue.Length ' Num, CRGB
        ' The start offset is split low byte first: &H0120 gives &H20 in Code(8) and &H01 in
        ' Code(9).
        Code(8) = Gama_Node_Offset And &HFFS
        Code(9) = (Gama_Node_Offset >> 8)   ' Start Point, high Byte
        ColorCodeClass = OpCodeClass
        If CmdType = &H73 Then         ' "s"

            For i = 0 To GammaValue.Length - 1
                cIndex = Gamma_Payload_Start + i * 6

                ' A node is written only while its last byte stays below Code.Length - 1. With a
                ' 200-byte array, nodes 0 to 30 fit, the last at bytes 190 to 195, and node 31
                ' would start at 196, so the loop stops.
                If cIndex + 5 >= Code.Length - 1 Then
                    Exit For
                End If

                ' Example: Red &H03FF is stored as &HFF then &H03.
                Code(cIndex) = GammaValue(i).Red And &HFFS
                Code(cIndex + 1) = (GammaValue(i).Red >> 8)

                Code(cIndex + 2) = GammaValue(i).Green And &HFFS
                Code(cIndex + 3) = (GammaValue(i).Green >> 8)

                Code(cIndex + 4) = GammaValue(i).Blue And &HFFS
                Code(cIndex + 5) = (GammaValue(i).Blue >> 8)

            Next
            ' After a full loop i equals the node count, so 32 nodes move the filler start to 10 +
            ' 192 = 202. After an early exit, it points at the first node not written.
            Gamma_Payload_Start = Gamma_Payload_Start + i * 6
        End If

        'Reserved
        For i = Gamma_Payload_Start To Code.Length - 3
            Code(i) = 0
        Next

        'checksum
        If CmdType = &H73 Then
            ' For writes, the firmware byte goes to the third-last slot. The second-last slot then
            ' gets the low 8 bits of the sum of bytes from index 5 through Code.Length - 2. Reads
            ' put the firmware byte second-last with no checksum.
            Code(Code.Length - 3) = Venus.m_FWRun
            For i = 5 To Code.Length - 2
                sum = sum + Code(i)
            Next

            Code(Code.Length - 2) = sum And &HFFS
        Else
            Code(Code.Length - 2) = Venus.m_FWRun
        End If
        Code(Code.Length - 1) = 13
    End Sub

    ''' <summary>
    ''' Builds a gamut matrix frame. A write (&amp;H73) packs rows 0 to 3 of GamutMatrix, three
    ''' 16-bit values per row, low byte first, into indices 7 to 30. The matrix therefore needs at
    ''' least 4 rows and 3 columns.
    ''' </summary>
    Private Sub Set3x3MatrixPayload(ByVal CmdType As Byte, ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16, ByRef Code() As Byte)
        Dim OpCode As Integer = &H50
        Dim OpCodeType As Integer = &HE4
        Dim OpCodeClass As Integer = &H30
        Dim i As Integer = 0
        Dim cIndex As Short = 0
        Dim SlaveAddr(1) As Integer
        SlaveAddr(1) = CInt(Math.Floor(Venus.GetCmdMonitorID / 10))
        SlaveAddr(0) = Venus.GetCmdMonitorID Mod 10
        Dim sum As UInt64 = 0

        Code(0) = OpCode 'Cmd
        Code(1) = 48 + SlaveAddr(1) 'CID[2]
        Code(2) = 48 + SlaveAddr(0) 'CID[1]
        Code(3) = CmdType 'Get/Set
        Code(4) = OpCodeType ' Type

        Code(5) = OpCodeClass ' Class

        Code(6) = CTSelection
        Dim Gamut_Payload_Start As Short = 7
        If CmdType = &H73 Then         ' "s"
            For i = 0 To 3
                cIndex = Gamut_Payload_Start + i * 6
                Code(cIndex) = GamutMatrix(i, 0) And &HFFS
                Code(cIndex + 1) = (GamutMatrix(i, 0) >> 8)

                Code(cIndex + 2) = GamutMatrix(i, 1) And &HFFS
                Code(cIndex + 3) = (GamutMatrix(i, 1) >> 8)

                Code(cIndex + 4) = GamutMatrix(i, 2) And &HFFS
                Code(cIndex + 5) = (GamutMatrix(i, 2) >> 8)

            Next
            ' After the loop i is 4, so the filler starts at 31; for reads it starts at 7, right
            ' after the CT selection byte.
            Gamut_Payload_Start = Gamut_Payload_Start + i * 6
        End If

        'Reserved
        For i = Gamut_Payload_Start To Code.Length - 3
            Code(i) = 0
        Next

        Code(Code.Length - 2) = Venus.m_FWRun
        Code(Code.Length - 1) = 13
    End Sub
    ''' <summary>
    ''' Trims a received buffer in place to one frame, from the first start byte (252, 70, 60, 80 or
    ''' 55) through the last carriage return. Example: {0, 252, 1, 13, 9} becomes {252, 1, 13}.
    ''' Returns False and leaves bIn unchanged when the span holds one byte or less.
    ''' </summary>
    Private Function SetInBuff(ByRef bIn() As Byte)
        Dim iPacketLen As Integer = 0
        Dim bGetIn() As Byte
        Dim i As Integer
        Dim j As Integer
        Dim InBuf_index As Integer = 0
        Dim InBuf_tail As Integer = 0
        ReDim bGetIn(0)
        bGetIn(0) = 0
        iPacketLen = 0
        InBuf_tail = 0
        If (bIn(0) = 252 Or bIn(0) = 70 Or bIn(0) = 60 Or bIn(0) = 80 Or bIn(0) = 55) Then
            InBuf_index = 0
        Else
            For j = 0 To bIn.Length - 1
                InBuf_index = j
                ' With no start byte, the scan ends on the last index; with no carriage return,
                ' the tail scan ends on index 0. Either way the span is at most one byte, so the
                ' function returns False.
                If (bIn(j) = 252 Or bIn(j) = 70 Or bIn(j) = 60 Or bIn(j) = 80 Or bIn(j) = 55) Then
                    Exit For
                End If
            Next
        End If
        If bIn(bIn.Length - 1) = 13 Then
            InBuf_tail = bIn.Length - 1
        Else
            For j = bIn.Length - 1 To 0 Step -1
                InBuf_tail = j
                If (bIn(j) = 13) Then
                    Exit For
                End If
            Next
        End If
        iPacketLen = InBuf_tail - InBuf_index + 1

        If iPacketLen <= 1 Then
            Return (False)
        End If
        ReDim bGetIn(iPacketLen - 1)
        i = 0
        For j = InBuf_index To InBuf_tail
            bGetIn(i) = bIn(j)
            i = i + 1
        Next

        ' bIn is ByRef, so assigning the trimmed array replaces the caller's buffer.
        ReDim bIn(bGetIn.Length - 1)
        bIn = bGetIn
        Return (True)
    End Function
    Private Sub SendCommand(ByRef PCoutData() As Byte)
        Dim buf(0) As Byte
        If Not mMSCom.IsOpen Then mMSCom.Open()
        ' Bytes left over from earlier traffic are dropped before sending, so they are not mixed
        ' into what is read next.
        mMSCom.DiscardInBuffer()
        For i As Short = 0 To PCoutData.Length - 1
            buf(0) = PCoutData(i)
            mMSCom.Write(buf, 0, 1)
        Next
        Wait(200)
    End Sub

    Public Sub SetToFactoryMode() Implements cls_ComPortServ.SetToFactoryMode
        ' This fixed frame goes out unchanged through SETCusFunction, bypassing the payload
        ' builders.
        Dim payload() As Byte = {&H38, &H30, &H31, &H73, &HFF, &H30, &H30, &H31, &HD}
        SETCusFunction(payload)
    End Sub

    Public ReadOnly Property CheckSource() As String Implements cls_ComPortServ.CheckSource
        Get
            CheckSource = "CustmorPort"
        End Get

    End Property

    ''' <summary>
    ''' Keeps only printable ASCII codes &amp;H20 to &amp;H7E and returns them as text: {&amp;H41,
    ''' &amp;H0D, &amp;H42} gives "AB", and input with no printable codes gives an empty string.
    ''' Each value passes through hex text before becoming a character.
    ''' </summary>
    Private Function TransArrayToString(ByRef data() As Integer) As String
        Dim strResult As String = ""
        Dim i As Integer = 0
        Dim count As Integer = 0

        Try
            For i = 0 To data.Length - 1
                If data(i) >= &H20 And data(i) <= &H7E Then
                    strResult = strResult & String.Format(" {0:X2}", data(i))
                    count = count + 1
                End If
            Next
            Dim array() As String = strResult.Split(New [Char]() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            For i = 0 To count - 1
                array(i) = Chr(CInt(String.Format("&h{0}", array(i))))
            Next
            Return String.Join(String.Empty, array)
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.RS232, 199, ex.Message)
        End Try

    End Function
    Public Sub SetBacklight(ByVal iValue As Short) Implements cls_ComPortServ.SetBacklight
        SETFunction(iValue, cls_ColorCalibration.USER_PWM_VALUE)
    End Sub
    Public Sub SetPWMMax(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMax
        SETFunction(iValue, cls_ColorCalibration.USER_PWM_MAX)
    End Sub
    Public Sub SetPWMMin(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMin
        SETFunction(iValue, cls_ColorCalibration.USER_PWM_MIN)
    End Sub

    Public Sub SetSaveGammaToNVRAM(ByVal CTType As cls_ColorCalibration.CTMappingType) Implements cls_ComPortServ.SetSaveGammaToNVRAM
        SETFunction(CTType, cls_ColorCalibration.USER_SAVEGAMMATONVRAMA)
    End Sub

    Public Sub SetToUserMode() Implements cls_ComPortServ.SetToUserMode
        ' No mode change is sent; the only effect is the error text.
        m_ErrMsg = "Error! Source is Customer!!"
    End Sub
    ''' <summary>
    ''' Unless the saved op type is &amp;H24, marks the current monitor disconnected and runs the
    ''' RS232 device check. It then repeats the saved call chosen by RecoverCmdType, using the _Tmp
    ''' fields. SetGamut and GetGamut replay nothing. Venus.m_bIsReSend is cleared on every path.
    ''' </summary>
    Private Sub RecoverRS232(ByVal RecoverCmdType As RecoverCmd_t)
        Try
            If (m_OpCodeType_Tmp <> &H24) Then '0x24:Make Pattern
                Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetRS232Connect(False)

                Venus.CheckDeviceStatus(Venus.CheckDevice_t.RS232)

                Select Case RecoverCmdType
                    Case RecoverCmd_t.SetNormal
                        SETFunction(m_OpCodeValue_Tmp, m_OpCodeType_Tmp)
                    Case RecoverCmd_t.GetNormal
                        GETFunction(m_OpCodeType_Tmp)
                    Case RecoverCmd_t.SetLut
                        SETGammaLUTFunction(m_GaValue_Tmp, m_GaOffset_Tmp, m_CRC_Num_Tmp, m_Ga_Num_Tmp)
                    Case RecoverCmd_t.GetLut
                        GETGammaLUTFunction(m_GaOffset_Tmp, m_Ga_Length_Tmp, m_GaValue_Tmp, m_CRC_Num_Tmp, m_Ga_Num_Tmp)
                    Case RecoverCmd_t.SetGamut
                End Select

                Venus.m_bIsReSend = False
            Else
                Venus.m_bIsReSend = False
            End If
        Catch ex As MyException
            ' On failure the monitor is marked disconnected again; MyException is rethrown
            ' unchanged, and any other exception is wrapped as RS232 code 199.
            Venus.m_bIsReSend = False
            Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetRS232Connect(False)


            Throw

        Catch ex As Exception
            Venus.m_bIsReSend = False
            Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetRS232Connect(False)

            Throw New MyException(MyException.Err_Class_t.RS232, 199, ex.Message)
        End Try
    End Sub
End Class
