Partial Public Class cls_CustomerPort
    ''' <summary>
    ''' A text reply (GET with a string) is 23 bytes: 6 header bytes, 16 characters and the 13.
    ''' </summary>
    Private Const RECEIVE_GET_STRING_LENGTH_MAX As Integer = 23

    ''' <summary>
    ''' Sends a 13-byte SET frame ('&lt;', ID, 's', &amp;HE4, code, value) and waits for the 8-byte
    ''' acknowledgement. A silent monitor is recovered once through RecoverRS232.
    ''' </summary>
    Public Sub SETFunction(ByVal SetValue As Short, ByVal SetType As Short) Implements cls_ComPortServ.SETFunction
        Dim PCoutData(SEND_GET_LUTPACKTET_LEGTH_MAX - 1) As Byte

        m_OpCodeValue_Tmp = SetValue
        m_OpCodeType_Tmp = SetType
        SetPayload(60, &H73, &HE4, SetType, SetValue, PCoutData)
        If SendAndReceive(PCoutData, RECEIVE_SET_LUTPACKTET_LEGTH_MAX) Is Nothing Then
            m_ErrMsg = "SET Command [NAK] Type: " & CStr(SetType) & " ,Value: " & CStr(SetValue)
            RecoverOrThrow(RecoverCmd_t.SetNormal)
        Else
            m_ErrMsg = "SET Command [PASS] Type: " & CStr(SetType) & " ,Value: " & CStr(SetValue)
        End If
    End Sub

    ''' <summary>
    ''' The value comes back in bytes 6 (low) and 7 (high) of a 13-byte reply. After a recovery the
    ''' resent GET leaves its value in m_OpCodeValue_Tmp; 255 means no response.
    ''' </summary>
    Public Function GETFunction(ByVal GetOPType As Short) As Integer Implements cls_ComPortServ.GETFunction
        Dim PCoutData(SEND_GET_LUTPACKTET_LEGTH_MAX - 1) As Byte
        Dim bIn() As Byte

        m_OpCodeType_Tmp = GetOPType
        SetPayload(60, &H67, &HE4, GetOPType, 0, PCoutData)
        bIn = SendAndReceive(PCoutData, SEND_GET_LUTPACKTET_LEGTH_MAX)
        If bIn Is Nothing Then
            m_OpCodeValue_Tmp = 255
            m_ErrMsg = "GET Command [NAK] Type: " & CStr(GetOPType)
            RecoverOrThrow(RecoverCmd_t.GetNormal)
        Else
            m_OpCodeValue_Tmp = bIn(6) Or (CInt(bIn(7)) << 8)
            m_ErrMsg = "GET Command [PASS] Type: " & CStr(GetOPType) & " ,Value: " & CStr(m_OpCodeValue_Tmp)
        End If
        Return m_OpCodeValue_Tmp
    End Function

    ''' <summary>
    ''' Puts the text of bytes 6..21 of the reply in Value and returns 0, or 255 when the monitor does
    ''' not answer (DoConnection probes with it, so there is no recovery here).
    ''' </summary>
    Public Function GETFunction(ByVal GetOPType As Short, ByRef Value As String) As Integer Implements cls_ComPortServ.GETFunction
        Dim PCoutData(SEND_GET_LUTPACKTET_LEGTH_MAX - 1) As Byte
        Dim bIn() As Byte
        Dim data(RECEIVE_GET_STRING_LENGTH_MAX - 8) As Integer

        m_OpCodeType_Tmp = GetOPType
        SetPayload(60, &H67, &HE4, GetOPType, 0, PCoutData)
        bIn = SendAndReceive(PCoutData, RECEIVE_GET_STRING_LENGTH_MAX)
        If bIn Is Nothing Then
            m_ErrMsg = "GET Command [NAK] Type: " & CStr(GetOPType)
            Return 255
        End If
        For i As Integer = 0 To data.Length - 1
            data(i) = bIn(6 + i)
        Next
        Value = TransArrayToString(data)
        m_ErrMsg = "GET Command [PASS] Type: " & CStr(GetOPType) & " ,Value: " & Value
        Return 0
    End Function

    ''' <summary>
    ''' Writes one block of nodes from Gamma_Offset into the LUT of the monitor's current CT; the
    ''' frame is CRC_Num_Max bytes and is acknowledged with 8 bytes.
    ''' </summary>
    Public Sub SETGammaLUTFunction(ByRef Gamma_Value() As ColorCalibration.sColor, ByRef Gamma_Offset As UInt32, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.SETGammaLUTFunction
        Dim PCoutData(CRC_Num_Max - 1) As Byte

        m_GaValue_Tmp = Gamma_Value
        m_GaOffset_Tmp = Gamma_Offset
        m_CRC_Num_Tmp = CRC_Num_Max
        m_Ga_Num_Tmp = GammaTable_Num_Max
        m_OpCodeType_Tmp = cls_ColorCalibration.USER_GAMMATABLE
        SetGammaPayload(&H73, 0, Gamma_Offset, Gamma_Value, PCoutData)
        If SendAndReceive(PCoutData, RECEIVE_SET_LUTPACKTET_LEGTH_MAX) Is Nothing Then
            m_ErrMsg = "SET Gamma Command [NAK], " & CStr(Gamma_Offset)
            RecoverOrThrow(RecoverCmd_t.SetLut)
        Else
            m_ErrMsg = "SET Gamma Command [PASS],  " & CStr(Gamma_Offset) & " - " & vbTab & CStr(Gamma_Offset + GammaTable_Num_Max) & vbTab
        End If
    End Sub

    ''' <summary>
    ''' Asks for GammaTable_Num_Max + 1 nodes from Gamma_Offset with a 13-byte frame. The reply has
    ''' the layout of the SET frame (CRC_Num_Max bytes, checksum); its nodes fill Gamma_Node_Value
    ''' from Gamma_Offset up to Gamma_Length - 1.
    ''' </summary>
    Public Sub GETGammaLUTFunction(ByRef Gamma_Offset As UInt32, ByRef Gamma_Length As UInt32, ByRef Gamma_Node_Value() As ColorCalibration.sColor, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.GETGammaLUTFunction
        Dim PCoutData(SEND_GET_LUTPACKTET_LEGTH_MAX - 1) As Byte
        Dim Gamma_R_GB(GammaTable_Num_Max) As ColorCalibration.sColor
        Dim bIn() As Byte
        Dim i As Integer
        Dim nIndex As Integer

        m_GaValue_Tmp = Gamma_Node_Value
        m_GaOffset_Tmp = Gamma_Offset
        m_Ga_Length_Tmp = Gamma_Length
        m_CRC_Num_Tmp = CRC_Num_Max
        m_Ga_Num_Tmp = GammaTable_Num_Max
        m_OpCodeType_Tmp = cls_ColorCalibration.USER_GAMMATABLE
        SetGammaPayload(&H67, 0, Gamma_Offset, Gamma_R_GB, PCoutData)
        bIn = SendAndReceive(PCoutData, CRC_Num_Max)
        If bIn Is Nothing Then
            m_ErrMsg = "GET Gamma Command [NAK], " & CStr(Gamma_Offset)
            RecoverOrThrow(RecoverCmd_t.GetLut)
            Exit Sub
        End If
        For i = 0 To Math.Min(CInt(bIn(7)), Gamma_R_GB.Length) - 1
            nIndex = Gamma_Offset + i
            If nIndex >= Gamma_Length Or nIndex > Gamma_Node_Value.Length - 1 Then Exit For
            Gamma_Node_Value(nIndex).Red = bIn(10 + i * 6) Or (CInt(bIn(11 + i * 6)) << 8)
            Gamma_Node_Value(nIndex).Green = bIn(12 + i * 6) Or (CInt(bIn(13 + i * 6)) << 8)
            Gamma_Node_Value(nIndex).Blue = bIn(14 + i * 6) Or (CInt(bIn(15 + i * 6)) << 8)
        Next
        m_ErrMsg = "GET Gamma Command [PASS],  " & CStr(Gamma_Offset) & " - " & vbTab & CStr(nIndex) & vbTab
    End Sub

    ''' <summary>
    ''' Writes the 4x3 matrix of a CT with a 33-byte frame, acknowledged with 8 bytes.
    ''' </summary>
    Public Sub SET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.SET3x3MatrixFunction
        Dim PCoutData(GAMUT_TABLE_LENGTH_MAX - 1) As Byte

        m_CTSelection_Tmp = CTSelection
        m_GamutMatrix_Tmp = GamutMatrix
        m_OpCodeType_Tmp = cls_ColorCalibration.USER_3x3MATRIX
        Set3x3MatrixPayload(&H73, CTSelection, GamutMatrix, PCoutData)
        If SendAndReceive(PCoutData, RECEIVE_SET_LUTPACKTET_LEGTH_MAX) Is Nothing Then
            m_ErrMsg = "SET 3x3 Matrix [NAK], CT: " & CStr(CTSelection)
            RecoverOrThrow(RecoverCmd_t.SetGamut)
        Else
            m_ErrMsg = "SET 3x3 Matrix [PASS], CT: " & CStr(CTSelection)
        End If
    End Sub

    ''' <summary>
    ''' Asks with a 10-byte frame; the 33-byte reply carries the 4 rows at bytes 7..30 as the SET
    ''' frame does.
    ''' </summary>
    Public Sub GET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.GET3x3MatrixFunction
        Dim PCoutData(SEND_GET_GAMUT_TABLE_LENGTH_MAX - 1) As Byte
        Dim bIn() As Byte
        Dim cIndex As Integer

        m_CTSelection_Tmp = CTSelection
        m_GamutMatrix_Tmp = GamutMatrix
        m_OpCodeType_Tmp = cls_ColorCalibration.USER_3x3MATRIX
        Set3x3MatrixPayload(&H67, CTSelection, GamutMatrix, PCoutData)
        bIn = SendAndReceive(PCoutData, GAMUT_TABLE_LENGTH_MAX)
        If bIn Is Nothing Then
            m_ErrMsg = "GET 3x3 Matrix [NAK], CT: " & CStr(CTSelection)
            RecoverOrThrow(RecoverCmd_t.GetGamut)
            Exit Sub
        End If
        For i As Integer = 0 To 3
            For j As Integer = 0 To 2
                cIndex = 7 + i * 6 + j * 2
                GamutMatrix(i, j) = bIn(cIndex) Or (CUShort(bIn(cIndex + 1)) << 8)
            Next
        Next
        m_ErrMsg = "GET 3x3 Matrix [PASS], CT: " & CStr(CTSelection)
    End Sub

    ''' <summary>
    ''' Sends the frame up to RETRY_MAX + 1 times. Returns the reply cut out by SetInBuff when it is
    ''' nReplyLen bytes long and answers the same command (byte 3) and code (byte 5), and for a
    ''' gamma reply (start 252) its checksum holds; otherwise Nothing.
    ''' </summary>
    Private Function SendAndReceive(ByRef PCoutData() As Byte, ByVal nReplyLen As Integer) As Byte()
        Dim bIn() As Byte
        Dim sum As UInt64

        For nTry As Integer = 0 To RETRY_MAX
            SendCommand(PCoutData)
            bIn = ReadReply(nReplyLen)
            If bIn IsNot Nothing AndAlso SetInBuff(bIn) AndAlso bIn.Length = nReplyLen AndAlso bIn(3) = PCoutData(3) AndAlso bIn(5) = PCoutData(5) Then
                If bIn(0) <> 252 Then Return bIn
                sum = 0
                For i As Integer = 5 To bIn.Length - 3
                    sum = sum + bIn(i)
                Next
                If (sum And &HFFUL) = bIn(bIn.Length - 2) Then Return bIn
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects input until nReplyLen bytes ending in 13 have come, the line has been silent for 10
    ''' waits of WaitInterval ms, or WaitTimes ms have passed. Nothing when no byte came.
    ''' </summary>
    Private Function ReadReply(ByVal nReplyLen As Integer) As Byte()
        Dim bIn As New List(Of Byte)
        Dim buf() As Byte
        Dim nCount As Integer
        Dim nIdle As Integer = 0
        Dim nElapsed As Integer = 0

        Do
            nCount = mMSCom.BytesToRead
            If nCount > 0 Then
                ReDim buf(nCount - 1)
                nCount = mMSCom.Read(buf, 0, nCount)
                For i As Integer = 0 To nCount - 1
                    bIn.Add(buf(i))
                Next
                nIdle = 0
                If bIn.Count >= nReplyLen AndAlso bIn(bIn.Count - 1) = 13 Then Exit Do
            Else
                If nIdle >= 10 Or nElapsed >= WaitTimes Then Exit Do
                Wait(WaitInterval)
                nIdle = nIdle + 1
                nElapsed = nElapsed + WaitInterval
            End If
        Loop
        If bIn.Count = 0 Then Return Nothing
        Return bIn.ToArray()
    End Function

    ''' <summary>
    ''' A command without reply is resent once through RecoverRS232 (the operator reconnects); no
    ''' reply during that resend raises RS232 101.
    ''' </summary>
    Private Sub RecoverOrThrow(ByVal RecoverCmdType As RecoverCmd_t)
        If Venus.m_bIsReSend Then
            Throw New MyException(MyException.Err_Class_t.RS232, 101)
        End If
        Venus.m_bIsReSend = True
        RecoverRS232(RecoverCmdType)
    End Sub
End Class
