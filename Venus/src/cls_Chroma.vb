' Drives a serial pattern generator with plain-text commands so the calibration code can show
' full-field test colours through the shared cls_ComPortServ interface. Initial must run first,
' because it stores and opens the port that PenColor, SetColor and PenSet write to. It then
' switches all channels on, loads a timing and a pattern, and starts it. PatternOut turns a colour
' index into channel on/off lines and then sends one pen level. The display-side requests of the
' interface only record an error text, which GetMsg returns.
Option Explicit On
Public Class cls_Chroma
    Implements cls_ComPortServ
    ''' <summary>
    ''' Written by Initial on a wrong source and by each unsupported call. Nothing here clears it,
    ''' so GetMsg keeps returning the latest such text even after later calls succeed.
    ''' </summary>
    Private m_ErrMsg As String
    ''' <summary>
    ''' Stays Nothing until Initial is called with the Chroma source; PenSet and SetColor write to
    ''' it without checking.
    ''' </summary>
    Public mMSCom As IO.Ports.SerialPort

    <System.Runtime.InteropServices.DllImport("kernel32", EntryPoint:="Sleep", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Private Shared Sub Sleep(ByVal dwMilliseconds As Integer)
    End Sub

    Const ChromaPattern As String = "41"
    Const ChromaTiming As String = "561"

    Public Sub New()
    End Sub

    Public Sub Initial(ByVal SourceSel As Object, ByRef MyCom As Object) Implements cls_ComPortServ.Initial
        If SourceSel = cls_ColorCalibration.SourceSelType.Chroma Then
            mMSCom = MyCom
            ' Opens only a closed port, so a port the caller already opened is reused as it is.
            If Not mMSCom.IsOpen Then mMSCom.Open()
            PenColor("W")
            mMSCom.WriteLine("load timing " & ChromaTiming & " ;")
            mMSCom.WriteLine("load pattern " & ChromaPattern & " ;")
            mMSCom.WriteLine("RUN ;")
        Else
            m_ErrMsg = "Error! Source is Chroma!!"
        End If
    End Sub
    'For 8bit
    Public Sub PenSet(ByVal RedLevel As Integer, ByVal GreenLevel As Integer, ByVal BlueLevel As Integer)

        ' Each level is concatenated as decimal text; for example 4080 on all three sends "RUN Pen
        ' 15 R 4080 G 4080 B 4080 ;".
        mMSCom.WriteLine("RUN Pen 15 R " & RedLevel & " G " & GreenLevel & " B " & BlueLevel & " ;")
        Wait(100)

    End Sub

    Public Sub PenColor(ByVal ColorSel As String)

        ' Any other selector sends nothing and leaves the channels as the last call set them.
        Select Case ColorSel
            Case "W"
                SetColor(True, True, True)
            Case "R"
                SetColor(True, False, False)
            Case "G"
                SetColor(False, True, False)
            Case "B"
                SetColor(False, False, True)
        End Select

    End Sub
    ''' <summary>
    ''' Sends one on or off line per channel in red, green, blue order, then a single 100 ms pause.
    ''' With OPEN_VAL True, the two branches cover both Boolean values.
    ''' </summary>
    Private Sub SetColor(ByVal bRedOpen As Boolean, ByVal bGreenOpen As Boolean, ByVal bBlueOpen As Boolean)
        Const OPEN_VAL = True

        If bRedOpen = False Then
            mMSCom.WriteLine("red off;")
        ElseIf bRedOpen = OPEN_VAL Then
            mMSCom.WriteLine("red on;")
        End If

        If bGreenOpen = False Then
            mMSCom.WriteLine("green off;")
        ElseIf bGreenOpen = OPEN_VAL Then
            mMSCom.WriteLine("green on;")
        End If

        If bBlueOpen = False Then
            mMSCom.WriteLine("blue off;")
        ElseIf bBlueOpen = OPEN_VAL Then
            mMSCom.WriteLine("blue on;")
        End If
        Wait(100)
    End Sub

    Public ReadOnly Property GetMsg() As String Implements cls_ComPortServ.GetMsg
        Get
            GetMsg = m_ErrMsg
        End Get
    End Property

    Public Sub PatternOut(ByVal Color As Integer, ByVal Level As Integer) Implements cls_ComPortServ.PatternOut
        ' Example: Level 255 becomes 4080 and Level 0 stays 0; the scaled value is what PenSet
        ' sends.
        Level = Level * 16 'in chroma used 16Bit
        ' A Color outside 0 to 3 leaves the channel gating unchanged but still sets the level.
        Select Case Color
            Case 0 'Wite
                PenColor("W")
            Case 1 'Red
                PenColor("R")
            Case 2 'Green
                PenColor("G")
            Case 3 'Blue
                PenColor("B")
        End Select
        ' The same level goes to all three components; which colour appears depends on the
        ' channels PenColor left on.
        PenSet(Level, Level, Level)
        ' A full call pauses about 700 ms: 100 in SetColor, 100 in PenSet and 500 here.
        Wait(500)
    End Sub
    Public Function GETFunction(ByVal GetOPType As Short) As Integer Implements cls_ComPortServ.GETFunction
            m_ErrMsg = "Error! Source is Chroma!!"
    End Function
    Public Function GETFunction(ByVal GetOPType As Short, ByRef Value As String) As Integer Implements cls_ComPortServ.GETFunction
        m_ErrMsg = "Error! Source is Chroma!!"
    End Function
    Public Sub SETFunction(ByVal SetValue As Short, ByVal SetType As Short) Implements cls_ComPortServ.SETFunction
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub GETGammaLUTFunction(ByRef Gamma_Offset As UInt32, ByRef Gamma_Length As UInt32, ByRef Gamma_Node_Value() As ColorCalibration.sColor, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.GETGammaLUTFunction
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub SETGammaLUTFunction(ByRef Gamma_Value() As ColorCalibration.sColor, ByRef Gamma_Offset As UInt32, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.SETGammaLUTFunction
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub
    Public Sub SetBacklight(ByVal iValue As Short) Implements cls_ComPortServ.SetBacklight
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub
    Public Sub SetPWMMax(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMax
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub
    Public Sub SetPWMMin(ByVal iValue As Short) Implements cls_ComPortServ.SetPWMMin
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    ''' <summary>
    ''' Msec is a Short, so one call waits at most 32767 ms. Zero or negative returns at once
    ''' without pumping window messages.
    ''' </summary>
    Public Sub Wait(ByVal Msec As Short) Implements cls_ComPortServ.Wait
        If Msec <= 0 Then Exit Sub
        System.Windows.Forms.Application.DoEvents()
        Sleep(Msec)
    End Sub

    Public ReadOnly Property CheckSource() As String Implements cls_ComPortServ.CheckSource
        Get
            CheckSource = "Chroma"
        End Get
        
    End Property

    Public Sub SetSaveGammaToNVRAM(ByVal CTType As cls_ColorCalibration.CTMappingType) Implements cls_ComPortServ.SetSaveGammaToNVRAM
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub SETCusFunction(ByRef SetValue() As Byte) Implements cls_ComPortServ.SETCusFunction
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub SetToFactoryMode() Implements cls_ComPortServ.SetToFactoryMode
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub SetToUserMode() Implements cls_ComPortServ.SetToUserMode
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub

    Public Sub SetInternalPattern(ByVal bEnable As Boolean) Implements cls_ComPortServ.SetInternalPattern
        m_ErrMsg = "Error! Source is Chroma!!"
    End Sub
    Public Sub GET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.GET3x3MatrixFunction

    End Sub

    Public Sub SET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.SET3x3MatrixFunction

    End Sub

End Class
