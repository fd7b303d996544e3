''' <summary>
''' Contract for driving a display over a serial link during colour calibration. Many parameters are
''' ByRef, even on the Set methods, so an implementation may replace the caller's arrays, offsets
''' and counts, and Initial may replace the caller's port object. Callers should not assume these
''' are unchanged after a call. The string overload of GETFunction passes its text back through its
''' ByRef argument and still returns an Integer.
''' </summary>
Public Interface cls_ComPortServ

#Region "Property & Function"

	''' <summary>
	''' Pattern Output
	''' </summary>
	Sub PatternOut(ByVal Color As Integer, ByVal Level As Integer)
	''' <summary>
	''' Initial
	''' </summary>
	Sub Initial(ByVal SourceSel As Object, ByRef MyCom As Object)

	''' <summary>
	''' Get Message
	''' </summary>
	ReadOnly Property GetMsg() As String

	''' <summary>
	''' Wait
	''' </summary>
	Sub Wait(ByVal Msec As Short)

	''' <summary>
	''' Check Com Port I/O Source
	''' </summary>
	ReadOnly Property CheckSource() As String

	''' <summary>
	''' Set Function
	''' </summary>
	Sub SETFunction(ByVal SetValue As Short, ByVal SetType As Short)

	''' <summary>
	''' Get Function - Numeric
	''' </summary>
	Function GETFunction(ByVal GetOPType As Short) As Integer

	''' <summary>
	''' Get Function - String
	''' </summary>
	Function GETFunction(ByVal GetOPType As Short, ByRef Value As String) As Integer

	''' <summary>
	''' Set Gamma
	''' </summary>
	Sub SETGammaLUTFunction(ByRef Gamma_Value() As ColorCalibration.sColor, ByRef Gamma_Offset As UInt32, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short)

	''' <summary>
	''' Get Gamma
	''' </summary>
	Sub GETGammaLUTFunction(ByRef Gamma_Offset As UInt32, ByRef Gamma_Length As UInt32, ByRef Gamma_Node_Value() As ColorCalibration.sColor, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short)

	''' <summary>
	''' Set 3x3 Matrix
	''' </summary>
	Sub SET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16)

	''' <summary>
	''' Get 3x3 Matrix
	''' </summary>
	Sub GET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16)

	''' <summary>
	''' Set Backlight Value
	''' </summary>
	Sub SetBacklight(ByVal iValue As Short)
	''' <summary>
	''' Set PWM Max Value
	''' </summary>
	Sub SetPWMMax(ByVal iValue As Short)
	''' <summary>
	''' Set PWM Min Value
	''' </summary>
	Sub SetPWMMin(ByVal iValue As Short)

	''' <summary>
	''' Save Gamma Table to Flash
	''' </summary>
	Sub SetSaveGammaToNVRAM(ByVal CTType As cls_ColorCalibration.CTMappingType)

	''' <summary>
	''' Set to User Mode
	''' </summary>
	Sub SetToUserMode()
	''' <summary>
	''' Set Custom Function
	''' </summary>
	Sub SETCusFunction(ByRef SetValue() As Byte)

	''' <summary>
	''' Set to Factory Mode
	''' </summary>
	Sub SetToFactoryMode()

	''' <summary>
	''' Set Internal Pattern
	''' </summary>
	Sub SetInternalPattern(ByVal bEnable As Boolean)
#End Region

End Interface
