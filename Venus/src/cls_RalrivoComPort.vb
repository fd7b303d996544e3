''' <summary>
''' Provide com port function for Ralrivo
''' </summary>
''' <remarks>Implement cls_ComPortServ</remarks>
Public Class cls_RalrivoComPort : Implements cls_ComPortServ

#Region "Const and type Defination"
    ''' <summary>
    ''' Blocking Win32 Sleep. The UI cannot repaint while it runs, so Wait calls DoEvents just
    ''' before it.
    ''' </summary>
    Private Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)

    Private Const OPERATION_SET As Short = 1            'Packet Type Definitions
    Private Const OPERATION_GET As Short = 2            'Packet Type Definitions
    Private Const PACKET_TYPE_GAMMA_WRITE As Short = &H30
    Private Const PACKET_TYPE_GAMMA_READ As Short = &H31

    Private Const GAMMA_OP_TYPE_WRITE As Short = &H0
    Private Const GAMMA_OP_TYPE_READ As Short = &H1

    Private Const GAMMA_OP_CODE_READ_WIDTH As Short = &H1
    Private Const GAMMA_OP_CODE_WRITE_WIDTH As Short = &H2
    Private Const GAMMA_OP_CODE_READ_LENGTH As Short = &H3
    Private Const GAMMA_OP_CODE_WRITE_LENGTH As Short = &H4
    Private Const GAMMA_OP_CODE_READ_NODES As Short = &H5
    Private Const GAMMA_OP_CODE_WRITE_NODES As Short = &H6

    Private Const GAMMA_CURVE_NUM_7500 As Short = &H0
    Private Const GAMMA_CURVE_NUM_6500 As Short = &H1
    Private Const GAMMA_CURVE_NUM_5500 As Short = &H2
#End Region

#Region "variable Defination"
    Public mMSCom As IO.Ports.SerialPort
    Private m_ErrMsg As String
    Private m_SourceSel As Short
    Public WaitInterval As Short
    Public WaitTimes As Short
    ''' <summary>
    ''' Declared with upper bound 256, which gives 257 slots. The CRC index is a Byte, so only slots
    ''' 0..255 are ever read.
    ''' </summary>
    Private cCRCHiArray(256) As Byte
    Private cCRCLoArray(256) As Byte
    Private bIsInitial As Boolean
#End Region

    ''' <summary>
    ''' Initial cls_RalrivoComPort.
    ''' </summary>
    ''' <param name="SourceSel">Type:cls_ColorCalibration.SourceSelType. Value must be ST_FactoryMode.</param>
    Public Sub Initial(ByVal SourceSel As Object, ByRef MyCom As Object) Implements cls_ComPortServ.Initial
        ' Any other source leaves the port, the wait settings and the CRC tables unset. Only the
        ' error text records the refusal.
        If SourceSel <> cls_ColorCalibration.SourceSelType.ST_FactoryMode Then
            m_ErrMsg = "Error! Source is ST!!"
        Else
            mMSCom = MyCom
            m_ErrMsg = ""
            WaitInterval = 100
            ' WaitTimes counts DoEvents passes in WaitForReply, not milliseconds.
            WaitTimes = 30000
            ' The tables must be loaded before any packet is built, because every checksum is
            ' looked up from them.
            Call ReadCRCTable()
            m_SourceSel = SourceSel
            ' Makes the next SetRGB_ST leave modes 1360 and 1333 once.
            bIsInitial = True
        End If
    End Sub

    ''' <summary>
    ''' SetRGB Function. Use program to control Color & Level
    ''' </summary>
    ''' <param name="Color">Type: Integer.This is a Program Index.</param>
    ''' <param name="Level">Type: Integer.This is a signal level.</param>
    ''' <remarks>Children class must implement</remarks>
    Public Sub PatternOut(ByVal Color As Integer, ByVal Level As Integer) Implements cls_ComPortServ.PatternOut
        ' Mode 1333 is cleared before every pattern, not only on the first call as in SetRGB_ST. A
        ' NAK returns -1, so the mode is not cleared then.
        If GETFunction(cls_ColorCalibration.ST_PATTERN_EN) = 1 Then
            Call SETFunction(0, cls_ColorCalibration.ST_PATTERN_EN)
        End If
        '1>Send RGB to Source.
        If m_SourceSel = cls_ColorCalibration.SourceSelType.ST_FactoryMode Then
            ' Color is compared as text. 0..3 pick white, red, green and blue, and any other value
            ' sends nothing.
            Select Case Color
                Case "0"
                    Call SetRGB_ST("W", Level)
                Case "1"
                    Call SetRGB_ST("R", Level)
                Case "2"
                    Call SetRGB_ST("G", Level)
                Case "3"
                    Call SetRGB_ST("B", Level)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' SET Parameter to Ralrivo Source
    ''' </summary>
    ''' <param name="SetValue">The value to set</param>
    ''' <param name="SetType">The type to set (i.e. Gamma color,Matrix index)</param>
    Public Sub SETFunction(ByVal SetValue As Short, ByVal SetType As Short) Implements cls_ComPortServ.SETFunction
        Dim ComStatus As String
        Dim PCoutData(32) As Byte
        Dim ReturnInt(3) As Short
        Dim ReturnCount As Short

        ReturnCount = 0
        m_ErrMsg = ""
Repeat:
        Call CalculateCRC16(OPERATION_SET, SetType, SetValue, PCoutData)
        ComStatus = ""
        ' A SET reply is only parsed once at least 33 bytes are waiting. Fewer bytes end as NAK
        ' and lead to a retry.
        Call SendCommand(ComStatus, ReturnInt, PCoutData, 33)
        ' ERR comes only from an exception while sending. A 1C reply yields "Error" and, like NAK,
        ' is retried up to 10 more times (11 attempts in all).
        Select Case ComStatus
            Case "ACK"
                m_ErrMsg = "SET Command [PASS] Type: " + CStr(SetType) + " ,Value: " + CStr(SetValue)
            Case "ERR"
                m_ErrMsg = "SET Command [ERR] Type: " + CStr(SetType) + " ,Value: " + CStr(SetValue)
            Case Else
                If (ReturnCount < 10) Then
                    ReturnCount = ReturnCount + 1
                    GoTo Repeat
                End If
                m_ErrMsg = "SET Command [NAK] Type: " + CStr(SetType) + " ,Value: " + CStr(SetValue)
        End Select
    End Sub

    ''' <summary>
    ''' GET Parameter to Ralrivo Source
    ''' </summary>
    ''' <param name="GetOPType">Return Value</param>
    ''' <remarks></remarks>
    Public Function GETFunction(ByVal GetOPType As Short) As Integer Implements cls_ComPortServ.GETFunction
        Dim ComStatus As String
        Dim PCoutData(32) As Byte
        Dim ReturnInt(3) As Short
        Dim ReturnCount As Short

        ReturnCount = 0
        m_ErrMsg = ""
Repeat:
        Call CalculateCRC16(OPERATION_GET, GetOPType, 0, PCoutData)
        ComStatus = ""
        ' A GET needs just one reply byte. The value comes from byte 17 of a 1D reply or byte 1 of
        ' a longer 1E reply.
        Call SendCommand(ComStatus, ReturnInt, PCoutData, 1)
        If (ComStatus = "OK") Or (ComStatus = "ACK") Then
            m_ErrMsg = "GET Command [PASS] Type: " + CStr(GetOPType) + " ,Value: " + CStr(ReturnInt(0))
            GETFunction = ReturnInt(0)
        ElseIf (ComStatus = "ERR") Then
            m_ErrMsg = "GET Command [ERR] Type: " + CStr(GetOPType)
            GETFunction = -1
        Else
            If (ReturnCount < 10) Then
                ReturnCount = ReturnCount + 1
                GoTo Repeat
            End If
            m_ErrMsg = "GET Command [NAK] Type: " + CStr(GetOPType)
            GETFunction = -1
        End If
    End Function

    ''' <summary>
    ''' This overload is not supported for this source. It only sets the error text and returns 0.
    ''' </summary>
    Public Function GETFunction(ByVal GetOPType As Short, ByRef Value As String) As Integer Implements cls_ComPortServ.GETFunction
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Function

    ''' <summary>
    ''' Waiting a period of time.
    ''' </summary>
    ''' <param name="Msec">Unit: 1 ms</param>
    ''' <remarks></remarks>
    Public Sub Wait(ByVal Msec As Short) Implements cls_ComPortServ.Wait
        ' Zero or negative delays return at once without pumping messages.
        If Msec <= 0 Then
            Exit Sub
        End If
        System.Windows.Forms.Application.DoEvents()
        Sleep(Msec)
    End Sub

    ''' <summary>
    ''' Reading m_ErrMsg
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GetMsg() As String Implements cls_ComPortServ.GetMsg
        Get
            GetMsg = m_ErrMsg
        End Get
    End Property

    ''' <summary>
    ''' Each resource holds one decimal byte per line, and line i fills slot i. A blank line leaves
    ''' its slot 0, and a non-numeric line throws.
    ''' </summary>
    Private Sub ReadCRCTable()
        Dim i As Integer
        Dim sLines() As String

        sLines = Split(My.Resources.CRCHI, vbNewLine)
        For i = 0 To sLines.Length - 1
            If sLines(i) <> "" Then cCRCHiArray(i) = CByte(sLines(i))
        Next i

        sLines = Split(My.Resources.CRCLO, vbNewLine)
        For i = 0 To sLines.Length - 1
            If sLines(i) <> "" Then cCRCLoArray(i) = CByte(sLines(i))
        Next i
    End Sub

    ''' <summary>
    ''' Builds a 32-byte command in slots 1..32; slot 0 is never sent. Layout: fixed header in 1..5,
    ''' CRC in 6..7, operation in 8, ID little-endian in 9..10, value little-endian in 17..18, and
    ''' zeros elsewhere.
    ''' </summary>
    Private Sub CalculateCRC16(ByRef Operation_type As Short, ByRef Operation_ID As Short, ByRef Operation_Value As Short, ByRef CRCCode() As Byte)
        Dim cCRCHi, cCRCLo As Byte
        Dim uIndex As Byte
        Dim ui As Short
        Dim i As Integer = 0
        CRCCode(1) = &HBE
        CRCCode(2) = &HEF
        CRCCode(3) = &H3
        CRCCode(4) = &H19
        CRCCode(5) = &H0
        ' The CRC slots must be zero here because the checksum loop below covers them.
        CRCCode(6) = &H0
        CRCCode(7) = &H0
        ' Goes through a hex string; for 0..255 the byte equals the value.
        CRCCode(8) = CType("&H" & Hex(Operation_type), Byte)
        ' Example: ID 1333 (&H535) gives byte 9 = &H35 and byte 10 = &H05 (&H500 / 256).
        CRCCode(9) = ("&H" & Hex(Operation_ID)) And &HFF
        CRCCode(10) = CShort(("&H" & Hex(Operation_ID)) And &HFF00S) / 256

        For ui = 11 To 16
            CRCCode(ui) = 0
        Next ui

        ' Same little-endian split as the ID: a value of 300 (&H12C) gives &H2C, then &H01.
        CRCCode(17) = ("&H" & Hex(Operation_Value)) And &HFF
        CRCCode(18) = CShort(("&H" & Hex(Operation_Value)) And &HFF00S) / 256

        For ui = 19 To 32
            CRCCode(ui) = 0
        Next

        cCRCHi = &HFF
        cCRCLo = &HFF
        i = 32
        ui = 1
        ' Runs 32 times over slots 1..32, starting from &HFF/&HFF. The loop ends when i reaches 0.
        While i
            i -= 1
            uIndex = (cCRCHi Xor CRCCode(ui))
            cCRCHi = (cCRCLo Xor cCRCHiArray(uIndex))
            cCRCLo = cCRCLoArray(uIndex)
            ui += 1
        End While
        ' Low CRC byte goes in slot 6 and high byte in slot 7, written only after the sum so that
        ' zeros were summed in their place.
        CRCCode(6) = cCRCLo
        CRCCode(7) = cCRCHi
    End Sub

    ''' <summary>
    ''' Sends one packet, skipping slot 0, then reads the reply. The port is opened on demand and
    ''' closed after each exchange, the send-error path included.
    ''' </summary>
    Private Sub SendCommand(ByRef ReturnStatus As String, ByRef ReturnData() As Short, ByRef PCoutData() As Byte, ByRef ReturnNumber As Short)
        Dim cTemp(0) As Byte
        Dim ic As Short
        Try
            If mMSCom.IsOpen = False Then mMSCom.Open()
            ' Stale bytes are dropped so that the first byte read is this reply's status code.
            mMSCom.DiscardInBuffer()

            For ic = 1 To PCoutData.Length - 1
                cTemp(0) = PCoutData(ic)
                System.Windows.Forms.Application.DoEvents()
                mMSCom.Write(cTemp, 0, 1)
                System.Windows.Forms.Application.DoEvents()
            Next ic
        Catch ex As Exception
            ' A send failure shows a message box and reports ERR, which the callers do not retry.
            MsgBox("Error: " + ex.Message)
            mMSCom.Close()
            ReturnStatus = "ERR"
            Exit Sub
        End Try

        'Wait
        Call Wait(200)
        System.Windows.Forms.Application.DoEvents()

        'Read the data
        Call WaitForReply(ReturnStatus, ReturnData, ReturnNumber)

        System.Windows.Forms.Application.DoEvents()
        mMSCom.Close()
    End Sub

    ''' <summary>
    ''' Decides the status from the first reply byte: 1D is a read ACK (NAK while its value byte 17
    ''' has not arrived), 06 a write ACK, 1C "Error", 15 NAK and 1E an ACK with data. Anything else
    ''' is NAK.
    ''' </summary>
    Private Sub WaitForReply(ByRef Status As String, ByRef Data() As Short, ByRef ReturnNumber As Short)
        Dim cTempArray() As Byte
        Dim sStatusHex As String
        Dim iWaitPass As Integer
        Dim iBytesWaiting, x As Short

        iWaitPass = 0
        cTempArray = New Byte() {0} 'This is to force the byte into a cTempArray() with 1 item
        iBytesWaiting = mMSCom.BytesToRead

        'loop here
        While (iBytesWaiting < ReturnNumber) And (iWaitPass <= WaitTimes)
            System.Windows.Forms.Application.DoEvents()
            iWaitPass += 1 'increment the loop counter to avoid an infinite loop
            iBytesWaiting = mMSCom.BytesToRead
        End While
        ' Sized to the bytes waiting at this point. With nothing waiting, this is an empty array.
        ReDim cTempArray(iBytesWaiting - 1) 'Dimension the array to the number of bytes expected back from the port
        If iBytesWaiting >= ReturnNumber Then
            'get the bytes
            mMSCom.Read(cTempArray, 0, cTempArray.Length)
            ' Hex gives no leading zero, so &H06 compares as "6".
            sStatusHex = Hex(Int(cTempArray(0)))
            'process returned data
            If sStatusHex = "1D" And iBytesWaiting > 17 Then 'Read process ACK
                Data(0) = Int(cTempArray(17))
                Status = "ACK"
            ElseIf sStatusHex = "6" Then 'Write process ACK
                Status = "ACK"
            ElseIf sStatusHex = "1C" Then
                Status = "Error"
            ElseIf sStatusHex = "15" Then
                Status = "NAK"
            ElseIf sStatusHex = "1E" Then 'GET ACK, with data   (1EH for OSD-Action)
                ' A reply longer than ReturnNumber yields only byte 1. A reply of exactly
                ' ReturnNumber bytes is copied from byte 1 on, so Data(k) = reply byte k+1.
                If iBytesWaiting > ReturnNumber Then
                    Data(0) = Int(cTempArray(1))
                ElseIf iBytesWaiting = ReturnNumber Then
                    ' Copies Min(lengths) - 1 bytes, so a 1-byte reply copies nothing.
                    For x = 1 To Math.Min(Data.Length, cTempArray.Length) - 1
                        Data(x - 1) = Int(cTempArray(x))
                    Next x
                End If
                Status = "ACK"
            Else
                Status = "NAK"
            End If
        ElseIf iWaitPass > WaitTimes Then 'the loop timed out
            Status = "NAK"
        End If
    End Sub

    ''' <summary>
    ''' Send RGB Set to ST Source
    ''' </summary>
    ''' <param name="sColor">Available Value <br/>"W" => White <br/>"R" => Red <br/>"G" => Green <br/>"B" => Blue</param>
    ''' <param name="iLevel">Level. Rang from 0 to 255 (0x0 ~ 0xFF)</param>
    ''' <remarks></remarks>
    Public Sub SetRGB_ST(ByRef sColor As String, ByRef iLevel As Short)
        ' Only the first call after Initial leaves these modes. Later calls go straight to the
        ' color.
        If bIsInitial Then
            If GETFunction(cls_ColorCalibration.ST_PATTERN_NOSOURCE) <> 0 Then
                Call SETFunction(0, cls_ColorCalibration.ST_PATTERN_NOSOURCE)  'Exit internal mode
            End If
            If GETFunction(cls_ColorCalibration.ST_PATTERN_EN) <> 0 Then
                Call SETFunction(0, cls_ColorCalibration.ST_PATTERN_EN)  'Exit HD0D Control mode
            End If

            bIsInitial = False
        End If

        '2>Send Color Data
        Select Case sColor
            ' Channel 1331 (0 white .. 3 blue) is set before level 1332. An unknown color sends
            ' nothing.
            Case "W"
                Call SETFunction(0, cls_ColorCalibration.ST_COLOR)
                Call SETFunction(iLevel, cls_ColorCalibration.ST_COLOR_LEVEL)
            Case "R"
                Call SETFunction(1, cls_ColorCalibration.ST_COLOR)
                Call SETFunction(iLevel, cls_ColorCalibration.ST_COLOR_LEVEL)
            Case "G"
                Call SETFunction(2, cls_ColorCalibration.ST_COLOR)
                Call SETFunction(iLevel, cls_ColorCalibration.ST_COLOR_LEVEL)
            Case "B"
                Call SETFunction(3, cls_ColorCalibration.ST_COLOR)
                Call SETFunction(iLevel, cls_ColorCalibration.ST_COLOR_LEVEL)
        End Select
    End Sub

    ''' <summary>
    ''' SETGammaLUTFunction(): 
    ''' Send color correction Gamma LUT points to device.
    ''' </summary>
    ''' <param name="Gamma_Value"></param>
    ''' <param name="Gamma_Offset"></param>
    ''' <param name="CRC_Num_Max"></param>
    ''' <param name="GammaTable_Num_Max"></param>
    ''' <remarks></remarks>
    Public Sub SETGammaLUTFunction(ByRef Gamma_Value() As ColorCalibration.sColor, ByRef Gamma_Offset As UInt32, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.SETGammaLUTFunction
        ' CRC_Num_Max + 1 slots. Slot 0 is never sent, so the packet is CRC_Num_Max bytes long.
        Dim PCoutData(CRC_Num_Max) As Byte
        Dim ReturnInt(3) As Short
        Dim ReturnCount As Short
        Dim ComStatus As String

        ReturnCount = 0
        m_ErrMsg = ""
Repeat:
        ' Always targets the 6500 curve. Gamma_Offset is narrowed to UInt16 on this call, so it
        ' must stay within 0..65535.
        Call CalculateGammaCRC16(PACKET_TYPE_GAMMA_WRITE, GAMMA_OP_TYPE_WRITE, GAMMA_OP_CODE_WRITE_NODES, GAMMA_CURVE_NUM_6500, Gamma_Offset, Gamma_Value, PCoutData)
        ComStatus = ""
        ' A write acknowledgement needs at least 3 reply bytes.
        Call SendCommand(ComStatus, ReturnInt, PCoutData, 3)
        Select Case ComStatus
            Case "ACK"
                ' The range shown comes from the arguments, not from how many nodes fit in the
                ' packet.
                m_ErrMsg = "SET Gamma Command [PASS],  " + CStr(Gamma_Offset) + " - " + vbTab + CStr(Gamma_Offset + GammaTable_Num_Max) + vbTab

            Case "ERR"
                m_ErrMsg = "SET Gamma Command [ERR], ReturnStatus: " + ComStatus
            Case Else
                If (ReturnCount < 10) Then
                    ReturnCount = ReturnCount + 1
                    GoTo Repeat
                End If
                m_ErrMsg = "SET Gamma Command [NAK], ReturnStatus: " + ComStatus
        End Select
    End Sub

    ''' <summary>
    ''' GETGammaLUTFunction(): 
    ''' Read color correction Gamma LUT points from device.
    ''' </summary>
    ''' <param name="Gamma_Offset"></param>
    ''' <param name="Gamma_Length"></param>
    ''' <param name="Gamma_Node_Value"></param>
    ''' <param name="CRC_Num_Max"></param>
    ''' <param name="GammaTable_Num_Max"></param>
    ''' <remarks></remarks>
    Public Sub GETGammaLUTFunction(ByRef Gamma_Offset As UInt32, ByRef Gamma_Length As UInt32, _
                                   ByRef Gamma_Node_Value() As ColorCalibration.sColor, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.GETGammaLUTFunction
        Dim PCoutData(CRC_Num_Max) As Byte
        ' Reply byte k+1 lands in ReturnInt(k), so CRC_Num_Max - 1 slots hold a full-length reply.
        Dim ReturnInt(CRC_Num_Max - 1) As Short
        Dim ReturnCount, i As Short
        Dim ComStatus As String
        ' Its length (GammaTable_Num_Max + 1) is sent as the requested node count. Its values are
        ' not sent in a read packet.
        Dim Gamma_R_GB(GammaTable_Num_Max) As ColorCalibration.sColor

        ReturnCount = 0
        m_ErrMsg = ""
        For i = 0 To GammaTable_Num_Max
            Gamma_R_GB(i) = New ColorCalibration.sColor
        Next i
Repeat:
        Call CalculateGammaCRC16(PACKET_TYPE_GAMMA_READ, GAMMA_OP_TYPE_READ, GAMMA_OP_CODE_READ_NODES, GAMMA_CURVE_NUM_6500, Gamma_Offset, Gamma_R_GB, PCoutData)
        ComStatus = ""
        ' Node bytes are copied only from a 1E reply exactly CRC_Num_Max bytes long. A longer
        ' reply, or a 1D or 06 ACK, leaves them zero.
        Call SendCommand(ComStatus, ReturnInt, PCoutData, PCoutData.Length - 1)
        Select Case ComStatus
            Case "ACK"
                GoTo Process_data

            Case "ERR"
                m_ErrMsg = "GET Gamma Command [ERR], ReturnStatus: " + ComStatus
                Exit Sub

            Case Else
                If (ReturnCount < 10) Then
                    ReturnCount = ReturnCount + 1
                    GoTo Repeat
                End If
                m_ErrMsg = "GET Gamma Command [NAK], ReturnStatus: " + ComStatus
                Exit Sub
        End Select
Process_data:
        For i = 0 To GammaTable_Num_Max
            ' Node i starts at ReturnInt(13 + 6i), which is reply byte 14 + 6i, low byte first per
            ' channel. Example: node 0 red = ReturnInt(14) << 8 Or ReturnInt(13).
            ReturnCount = (i * 6) + 13
            Gamma_R_GB(i).Red = (CUShort(ReturnInt(ReturnCount + 1)) << 8) Or CUShort(ReturnInt(ReturnCount))
            Gamma_R_GB(i).Green = (CUShort(ReturnInt(ReturnCount + 3)) << 8) Or CUShort(ReturnInt(ReturnCount + 2))
            Gamma_R_GB(i).Blue = (CUShort(ReturnInt(ReturnCount + 5)) << 8) Or CUShort(ReturnInt(ReturnCount + 4))
        Next i

        m_ErrMsg = "GET Gamma Command [PASS]," + vbNewLine + "Gamma Table:" + vbNewLine + "Index" + vbTab + "[R" + vbTab + ",G" + vbTab + ",B" + vbTab + "]"
        For i = 0 To Math.Min(GammaTable_Num_Max, Gamma_Length - 1)
            m_ErrMsg &= vbNewLine & CStr(i + Gamma_Offset) & vbTab & "[" & Gamma_R_GB(i).Red & vbTab & "," & Gamma_R_GB(i).Green & vbTab & "," & Gamma_R_GB(i).Blue & vbTab & "]"
        Next
        ' Gamma_Node_Value is indexed by absolute node number. It must reach the lesser of
        ' Gamma_Length - 1 and Gamma_Offset + GammaTable_Num_Max, where the loop stops.
        For i = Gamma_Offset To Gamma_Length - 1
            If (i >= Gamma_R_GB.Length) And ((i - Gamma_Offset) > GammaTable_Num_Max) Then
                Exit For
            Else
                Gamma_Node_Value(i).Red = Gamma_R_GB(i - Gamma_Offset).Red
                Gamma_Node_Value(i).Green = Gamma_R_GB(i - Gamma_Offset).Green
                Gamma_Node_Value(i).Blue = Gamma_R_GB(i - Gamma_Offset).Blue
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Builds a variable-length packet in slots 1..Length-1. Layout: header, data length in 4..5,
    ''' CRC in 6..7, op type, op code, curve, node count, node offset little-endian in 12..13, then
    ''' 6 bytes per node from slot 14 for writes.
    ''' </summary>
    Private Sub CalculateGammaCRC16(ByRef Packet_type As Short, ByRef Gamma_OP_Type As Short, ByRef Gamma_OP_Code As Short, _
                                    ByRef Gamma_Curve_Num As Short, ByRef Gama_Node_Offset As UInt16, ByRef Gamma_Value() As ColorCalibration.sColor, ByRef CRCCode() As Byte)
        Dim uIndex As Byte
        Dim ui As Short
        Dim cCRCHi, cCRCLo As Byte
        Dim uiGammaCodeIndex As Short
        Dim uiNodeIndex As Short
        Dim i As Integer = 0
        ' Counts slots 8 through the end. Example: 257 slots gives 249, sent as byte 4 = 249 and
        ' byte 5 = 0.
        Dim Data_Length As Short = CRCCode.Length - 8

        CRCCode(1) = &HBE
        CRCCode(2) = &HEF

        CRCCode(3) = CType(("&H" & Hex(Packet_type)), Byte)
        CRCCode(4) = (Data_Length And &HFF)
        CRCCode(5) = CType(Data_Length >> 8, Byte)
        CRCCode(6) = &H0
        CRCCode(7) = &H0
        CRCCode(8) = CType(("&H" & Hex(Gamma_OP_Type)), Byte)
        CRCCode(9) = CType(("&H" & Hex(Gamma_OP_Code)), Byte)
        CRCCode(10) = CType(("&H" & Hex(Gamma_Curve_Num)), Byte)
        ' The node count travels as one byte, so Gamma_Value may hold at most 255 entries.
        CRCCode(11) = CType(("&H" & Hex(Gamma_Value.Length)), Byte)
        CRCCode(12) = (Gama_Node_Offset And &HFF)
        CRCCode(13) = Gama_Node_Offset >> 8
        uiGammaCodeIndex = 14
        If (Packet_type = PACKET_TYPE_GAMMA_WRITE) Then
            For ui = 0 To CShort(Gamma_Value.Length - 1)
                uiNodeIndex = uiGammaCodeIndex + (ui * 6)
                'More then 256 bytes per packet... to prevent over buffer.
                If (uiNodeIndex + 5) >= CRCCode.Length - 1 Then
                    Exit For
                End If
                ' Each channel goes low byte first.
                CRCCode(uiNodeIndex) = (Gamma_Value(ui).Red And &HFF)
                CRCCode(uiNodeIndex + 1) = Gamma_Value(ui).Red >> 8
                CRCCode(uiNodeIndex + 2) = (Gamma_Value(ui).Green And &HFF)
                CRCCode(uiNodeIndex + 3) = Gamma_Value(ui).Green >> 8
                CRCCode(uiNodeIndex + 4) = (Gamma_Value(ui).Blue And &HFF)
                CRCCode(uiNodeIndex + 5) = Gamma_Value(ui).Blue >> 8
            Next ui
            ' ui is the number of nodes written, both after Exit For and after a full loop. The
            ' zero fill therefore starts just past the last node.
            uiGammaCodeIndex += (ui * 6)
        End If

        For ui = uiGammaCodeIndex To CRCCode.Length - 1
            CRCCode(ui) = &H0
        Next

        cCRCHi = &HFF
        cCRCLo = &HFF

        ' Same CRC as CalculateCRC16, but over every sent slot. Slots 6..7 are still zero here.
        i = (CRCCode.Length - 1)
        ui = 1
        While i
            System.Windows.Forms.Application.DoEvents()
            i -= 1
            uIndex = cCRCHi Xor CRCCode(ui)
            cCRCHi = cCRCLo Xor cCRCHiArray(uIndex)
            cCRCLo = cCRCLoArray(uIndex)
            ui += 1
        End While

        CRCCode(6) = cCRCLo
        CRCCode(7) = cCRCHi
    End Sub

    ''' <summary>
    ''' Send SET BACKLIGHT (0~100) to Source
    ''' </summary>
    ''' <param name="iValue"></param>
    ''' <remarks></remarks>
    Public Sub SetBacklight(ByVal iValue As Short) Implements cls_ComPortServ.SetBacklight
        Call SETFunction(iValue, cls_ColorCalibration.BL_BACKLIGHT) ' Backlight [CF]
    End Sub

    ''' <summary>
    ''' Send SET PWM MAX to Source
    ''' </summary>
    ''' <param name="iValue"></param>
    ''' <remarks></remarks>
    Public Sub SetPWMMax(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMax
        Call SETFunction(iValue, cls_ColorCalibration.BL_PWM_MAX)
    End Sub

    ''' <summary>
    ''' Send SET PWM MIN to Source
    ''' </summary>
    ''' <param name="iValue"></param>
    ''' <remarks></remarks>
    Public Sub SetPWMMin(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMin
        Call SETFunction(iValue, cls_ColorCalibration.BL_PWM_MIN)
    End Sub

    ''' <summary>
    ''' Return the class name
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CheckSource As String Implements cls_ComPortServ.CheckSource
        Get
            ' Fixed name that lets callers tell which implementation they hold.
            CheckSource = "RalrivoComPort"
        End Get
    End Property

    ''' <summary>
    ''' SET Save Gamma to Nvram.
    ''' </summary>
    ''' <param name="CTType">CT mapping type</param>
    ''' <remarks></remarks>
    Public Sub SetSaveGammaToNVRAM(ByVal CTType As cls_ColorCalibration.CTMappingType) Implements cls_ComPortServ.SetSaveGammaToNVRAM
        ' The mapping type's numeric value is the payload of setting 1362.
        Call SETFunction(CTType, cls_ColorCalibration.ST_SAVEGAMMATONVRAMA)
    End Sub

    ''' <summary>
    ''' Send SET Customize Value to Source. Used for set more then one value.
    ''' </summary>
    ''' <param name="SetValue">The value to set</param>
    ''' <remarks></remarks>
    Public Sub SETCusFunction(ByRef SetValue() As Byte) Implements cls_ComPortServ.SETCusFunction
        ' Not supported for this source. It only sets the error text and sends nothing.
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Sub

    Public Sub SetToFactoryMode() Implements cls_ComPortServ.SetToFactoryMode
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Sub

    Public Sub SetToUserMode() Implements cls_ComPortServ.SetToUserMode
        Call SETFunction(0, cls_ColorCalibration.ST_USER_RS232)
    End Sub
    ''' <summary>
    ''' to enable or disable internal pattern
    ''' </summary>
    ''' <param name="bEnable">trus:enable;false:disable</param>
    ''' <remarks>children class must implement</remarks>
    Public Sub SetInternalPattern(ByVal bEnable As Boolean) Implements cls_ComPortServ.SetInternalPattern
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Sub

    ''' <summary>
    ''' Read the 3x3 Matrix data from device's FW, vid ralrivo spec
    ''' </summary>
    ''' <param name="CTSelection">The range :from ColorTempreture.DEFAULT to ColorTempreture.F6500 [Packet 1Byte].</param>
    ''' <param name="GamutMatrix">A pointer used to store the returned 3x3 Matrix data</param>
    ''' <remarks></remarks>
    Public Sub GET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.GET3x3MatrixFunction
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Sub

    ''' <summary>
    ''' Set the 3x3 Matrix data to device's FW, vid ralrivo spec
    ''' </summary>
    ''' <param name="CTSelection">Color temperature selection, 0 : default color temp,1:color temp 9300(6500K),2:color temp 7500K,3:color temp 5500K,4:color temp 4000K, 5:color temp 2500K</param>
    ''' <param name="GamutMatrix">9 (3x3) matrix value with unsigned 16bit resolution</param>
    ''' <remarks></remarks>
    Public Sub SET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.SET3x3MatrixFunction
        m_ErrMsg = "Error! Source is Ralrivo!!"
    End Sub

End Class
