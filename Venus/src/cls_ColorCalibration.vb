' Runs a display calibration through a serial port service and a colour sensor. It measures white,
' red, green and blue ramps, has the ColorCalibration library build a 1024-entry gamma table,
' writes the table to the panel in blocks, fine-tunes white at configured levels, sets the
' backlight and, when enabled, steers the primaries through a 3x3 matrix. Cal_Process loops over
' states; each Cal_ step takes eNextState ByRef and sets the next state, or sets an Err_ state
' before rethrowing. The usual order is Initial, Prepare, Measure, ProduceLUT, WriteLUT, AdjustBL,
' AdjustLUT, then Finish, Prepare for another monitor, or AdjustGamut and back to AdjustBL. The
' steps share CalDataList(m_nCalCnt - 1), m_GammaTable, m_CalLog and clsComPortServ, which
' SetComPortServ must set first.
Imports ColorCalibration
Imports System.IO
Imports System.Threading
Imports System.Drawing.Color

Public Class cls_ColorCalibration

    ''' <summary>
    ''' Creates the backlight adjuster only when none is set yet, so one assigned beforehand is
    ''' kept. It also sets backlight defaults; m_BLAdjType 0 and m_BLErrorRange 10 are later passed
    ''' to clsAdjBL.AdjBL by BL_Compensate.
    ''' </summary>
    Sub New()
        If clsAdjBL Is Nothing Then
            clsAdjBL = New cls_AdjustBL
        End If
        m_BLAdjType = 0

        m_BLErrorRange = 10
        m_BLAdjustTime = 60

        m_BLSetDefaultPercent = 0.65
    End Sub

#Region "Enum"
    ''' <summary>
    ''' States of the Cal_Process loop. Finish ends the loop, and every state from Initial to
    ''' AdjustGamut except Finish has a Case there. A failing step writes an Err_ value just before
    ''' it rethrows, so the catch in Cal_Process can show it. If a step returns normally with an
    ''' Err_ value or None, the loop reaches Case Else and throws 530.
    ''' </summary>
    Enum CalStateType As UShort
        Initial
        Measure
        ProduceLUT
        WriteLUT
        AdjustLUT
        Finish

        Prepare
        AdjustBL
        AdjustGamut

        Err_Initial
        Err_Measure
        Err_ProduceLUT
        Err_WriteLUT
        Err_AdjustLUT

        Err_Prepare
        Err_AdjustBL

        None
    End Enum

    ''' <summary>
    ''' White, Red, Green and Blue are 0 to 3. They serve both as the colour argument of PatternOut
    ''' and as the first index of RawData. All (4) makes SetMeasure measure the four colours in
    ''' turn.
    ''' </summary>
    Public Enum ColorType As UShort
        White
        Red
        Green
        Blue
        All
    End Enum

    Public Enum PictureModeType As UShort
        Standard
        Vivid
        Cinema
        Custom
    End Enum

    ''' <summary>
    ''' DisplayMovei1d3 sends Combine as the value of USER_CENTER_PATTERN while the operator places
    ''' the sensor, and Disable afterwards.
    ''' </summary>
    Public Enum CenterPatternType_t As UShort
        Disable
        Circle
        Graduation
        Combine
    End Enum

    ''' <summary>
    ''' Values are sent as USER_CT_SELECT.
    ''' </summary>
    Public Enum OSD_CTSelType As UShort
        ''' <summary>
        ''' Cool is 0, Neutral 1, Warm 2 and Custom 3. SetColorParameter maps targets of 11000, 9300
        ''' and 6500 onto the first three, and SetPanelToLinearGamma selects Custom. m_eCTIdx also
        ''' indexes the first dimension of CT_AdjustDelta.
        ''' </summary>
        Cool
        Neutral
        Warm
        Custom

        None
    End Enum

    Public Enum ComPortStatus_t As UShort
        NAK
        ACK
        ERR
        MODEL_UNSUPPORT
        FW_UNSUPPORT
    End Enum

    Public Enum GamutAdjStatus_t As Short
        Only_x_Fail
        Only_y_Fail
        xy_Fail
        Pass
    End Enum

    Public Enum xyzL_t As Short
        x
        y
        z
        L
    End Enum

    Public Enum XYZ_t As Short
        X
        Y
        Z
    End Enum

    Public Enum RGBW_t As Short
        R
        G
        B
        W
    End Enum

    'CT code define
    Enum CTMappingType As UShort
        ''' <summary>
        ''' Numbering starts at 1 and rises by one, so D5000 is 2, D6500 is 4 and D11000 is 7.
        ''' SaveGammaToNVRAM looks a member up by the name "D" followed by the target value, so a
        ''' target of 6500 sends 4. A target with no matching name makes Enum.Parse throw, which is
        ''' reported as error 510.
        ''' </summary>
        D4200 = 1
        D5000
        D5400
        D6500
        D7200
        D9300
        D11000
        USER
        sRGB
        Adobe98
        XvYcc
        Vivid
    End Enum

    ''' <summary>
    ''' SetComPortServ turns the three values after None into a baud rate and a port service class:
    ''' 19200, 9600 and 115200 in that order.
    ''' </summary>
    Public Enum SourceSelType As UShort
        None
        ST_FactoryMode
        ST_UserMode
        Chroma
    End Enum
#End Region

#Region "Const"
    Public Const ST_PICTURE_MODE As Short = 581
    Public Const ST_BRIGHTNESS As Short = 565
    Public Const ST_CONTRAST As Short = 566
    Public Const ST_CT_SELECT As Short = 1061

    Public Const ST_COLOR As Short = 1331
    Public Const ST_COLOR_LEVEL As Short = 1332
    Public Const ST_PATTERN_EN As Short = 1333
    Public Const ST_PATTERN_NOSOURCE As Short = 1360
    Public Const ST_PATTERN_NOLUT As Short = 1361
    Public Const ST_SAVEGAMMATONVRAMA As Short = 1362

    Public Const BL_PWM_VALUE As Short = 1325
    Public Const BL_PWM_MAX As Short = 1326
    Public Const BL_PWM_MIN As Short = 1327
    Public Const BL_BACKLIGHT As Short = 1075

    Public Const ST_R_OFFSET As Short = 1025
    Public Const ST_G_OFFSET As Short = 1026
    Public Const ST_B_OFFSET As Short = 1027

    Public Const ST_R_GAIN As Short = 1032
    Public Const ST_G_GAIN As Short = 1033
    Public Const ST_B_GAIN As Short = 1034

    Public Const ST_GET_SN As Short = 1338
    Public Const ST_USER_RS232 As Short = 1109

    'Customer serial port
    Public Const USER_BRIGHTNES As Short = 1
    ''' <summary>
    ''' The USER_ identifiers are what this class passes to clsComPortServ, as the second argument
    ''' of SETFunction or the only argument of GETFunction. For example, SETFunction(50,
    ''' USER_CONTRAST) sends the value 50 under identifier 2.
    ''' </summary>
    Public Const USER_CONTRAST As Short = 2
    Public Const USER_PICTURE_MODE As Short = 3
    Public Const USER_CHROMA As Short = 4
    Public Const USER_SOURCE_STATUS As Short = 5

    Public Const USER_R_OFFSET As Short = 6
    Public Const USER_G_OFFSET As Short = 7
    Public Const USER_B_OFFSET As Short = 8
    Public Const USER_R_GAIN As Short = 9
    Public Const USER_G_GAIN As Short = 10
    Public Const USER_B_GAIN As Short = 11

    Public Const USER_CT_SELECT As Short = 12

    Public Const USER_PWM_VALUE As Short = 13
    Public Const USER_PWM_MAX As Short = 14
    Public Const USER_PWM_MIN As Short = 15

    Public Const USER_PATTERN_COLOR As Short = 16
    Public Const USER_PATTERN_LEVEL As Short = 17
    Public Const USER_PATTERN_EN As Short = 18
    Public Const USER_PATTERN_NOSOURCE As Short = 19
    Public Const USER_PATTERN_NOLUT As Short = 20

    Public Const USER_GET_SN As Short = 21
    Public Const USER_SAVEGAMMATONVRAMA As Short = 22

    Public Const USER_GAMMATABLE As Short = 23
    Public Const USER_BACKLIGHT As Short = 24

    Public Const USER_MODEL_ID As Short = 25

    Public Const USER_CENTER_PATTERN As Short = 32
    Public Const USER_POWER_ON_TIME As Short = 33
    Public Const USER_TARGET_LUMINANCE As Short = 34

    Public Const USER_CUSTOMER_NAME As Short = 35
    Public Const USER_CUSTOMER_MODEL_NAME As Short = 36
    Public Const USER_RALRIVO_MODEL_NAME As Short = 37
    Public Const USER_SCALER_FW_VERSION As Short = 38
    Public Const USER_LAN_VERSION As Short = 39
    Public Const USER_INPUT_SOURCE As Short = 40
    Public Const USER_LOCAL_DIMMING As Short = 41

    Public Const USER_3x3MATRIX As Short = 48

    Public Const USER_MAX_CMD_ID As Short = 41

    ''' <summary>
    ''' Each colour channel of the gamma table has this many entries, indexed 0 to 1023.
    ''' m_GammaTable, m_Lut and the exported files all use that range.
    ''' </summary>
    Public Const GAMMA_TABLE_MAX_LENGTH As Short = 1024
    ''' <summary>
    ''' Highest index inside one transfer block, so a block carries 32 entries. The 1024-entry table
    ''' therefore goes over in 32 blocks starting at 0, 32, ... 992, and SetGammaRange(31) gives a
    ''' CRC count of 10 + 6 * 32 + 3 = 205.
    ''' </summary>
    Public Const GAMMA_TABLE_UNIT_MAX As Short = 31

    Private Const GAMUT_ADJUST_COUNT_MAX As Short = 20

#End Region

#Region "Parameter"
    ''' <summary>
    ''' Set by SetComPortServ and used for every panel command, pattern and LUT transfer; it stays
    ''' Nothing until that call.
    ''' </summary>
    Public clsComPortServ As cls_ComPortServ

    ''' <summary>
    ''' Besides AdjBL, Get_Lv is read from it: Cal_Prepare compares it against the target, and
    ''' BL_Compensate adopts it as the new target after a failed adjustment.
    ''' </summary>
    Public clsAdjBL As cls_AdjustBL

    ''' <summary>
    ''' Created on first use in Cal_ProduceLUT and kept for the run. The pool thread fills it
    ''' through GenGamma, Cal_ProduceLUT then reads R, G and B from it, and Cal_AdjustLUT writes its
    ''' Msg text to the exported file.
    ''' </summary>
    Private clsGammaGen As ColorCalibration.ColorCalibration
    Private m_Err_Msg As String = ""
    ''' <summary>
    ''' One-based position of the monitor in CalDataList; CalDataList(m_nCalCnt - 1) is the current
    ''' entry throughout this class. Cal_Init sets it to 1, and a Yes answer for another monitor
    ''' raises it by one.
    ''' </summary>
    Private m_nCalCnt As Integer = 0

    ''' <summary>
    ''' Selects the file names in SaveLog, SaveGammaData, SaveRawData and Cal_AdjustLUT. It also
    ''' decides whether the operator is offered another monitor after a success.
    ''' </summary>
    Private m_bIsCalAll As Boolean = False

    ''' <summary>
    ''' Polled by CheckCalCancel, so a cancel set through SetCancel takes effect at the next poll.
    ''' The polls happen at the top of each Cal_Process pass, at each level in DoMeasure, for each
    ''' block in WriteGammaTable and in each AdjGamma iteration.
    ''' </summary>
    Private m_bIsCancel As Boolean = False

    ''' <summary>
    ''' Sent to the panel by ChangeCT at the end of Cal_AdjustLUT and used as the first index of
    ''' CT_AdjustDelta. SetColorParameter sets it from the target value.
    ''' </summary>
    Public m_eCTIdx As OSD_CTSelType = OSD_CTSelType.Warm

    Private mMSCom As System.IO.Ports.SerialPort
    Private mMSGridView As DataGridView
    Private mMSLabel As Label

    'Current Source Type
    Public m_CurrentSource As SourceSelType = SourceSelType.None

    ''' <summary>
    ''' Log text built by SetCalInfo, which adds a tab and timestamp, and by SetLog, which adds
    ''' plain lines. Cal_Init clears it and SaveLog writes it to a file.
    ''' </summary>
    Public m_CalLog As String

    Private bIsComPortInitial As Boolean

    ''' <summary>
    ''' Cal_Measure sets this so the next SetMeasure starts grid rows from 0. SetMeasure clears it
    ''' straight away, so later calls in the same measurement keep counting rows.
    ''' </summary>
    Public m_bIsMeasureInitial As Boolean

    ''' <summary>
    ''' Copied from SetMeasure's arguments so DoMeasure, which takes no parameters, knows the range,
    ''' the step and the colour.
    ''' </summary>
    Private nSamplingBegin As Integer
    Private nSamplingEnd As Integer
    Private nSInterval As Integer
    Private nCurrentColor As Integer

    ''' <summary>
    ''' Grid row for the next accepted reading. It keeps counting across colours, so the four ramps
    ''' appear one under another.
    ''' </summary>
    Private m_nTotalRow As Integer
    ''' <summary>
    ''' When True, SetMeasure skips measuring, DoMeasure leaves before or after a pattern change,
    ''' and MsgPrint reports a stop instead of done.
    ''' </summary>
    Private bStopMeasure As Boolean

    ''' <summary>
    ''' Number of readings kept for the colour being measured; it is also the second index into
    ''' RawData and the index into m_nRefLevel. DoMeasure resets it per colour, so after Cal_Measure
    ''' it holds the count of the last colour. Cal_ProduceLUT uses that count for all four, since
    ''' every colour is measured at the same levels.
    ''' </summary>
    Private m_nMeasureCnt As Integer
    ''' <summary>
    ''' Pattern level of each reading index. Each colour rewrites the same values, so one array
    ''' serves all four when the raw data are saved or handed to GenGamma.
    ''' </summary>
    Private m_nRefLevel() As Short

    ''' <summary>
    ''' Working gamma table by channel (0 red, 1 green, 2 blue) and level 0 to 1023, kept in one
    ''' common form: 10-bit values are multiplied by 16 with the low four bits set. Cal_ProduceLUT
    ''' or LoadGammaTable fills it, and WriteGammaTable sends it. AdjGamma patches it one window at
    ''' a time, and SaveGammaData and SaveAdjGammaTable write it out.
    ''' </summary>
    Private m_GammaTable(2, GAMMA_TABLE_MAX_LENGTH - 1) As Integer
    ''' <summary>
    ''' XYZ-only copy of the current monitor's four ramps. Cal_ProduceLUT rebuilds it as four rows
    ''' by m_nMeasureCnt columns before handing it to GenGamma.
    ''' </summary>
    Private m_Raw(,) As sXYZ = New sXYZ(,) {}

    ''' <summary>
    ''' m_GaFormat, m_bOption and m_Slot are passed unchanged to GenGamma on every run.
    ''' </summary>
    Private m_GaFormat As Short = 1
    Private m_bOption() As Boolean = {True, True, False, False, False}
    Private m_Slot As Integer = 64

    ''' <summary>
    ''' Targets for GenGamma: indexes 0 and 1 hold the white x and y, 3 the gamma and 4 the colour
    ''' temperature value. SaveAdjGammaTable and the exported file name read indexes 3 and 4.
    ''' </summary>
    Private m_xyLvGT(4) As Single
    ''' <summary>
    ''' Hand-off between the pool thread and Cal_ProduceLUT. The worker writes the result first and
    ''' the done flag second, and the waiting code acts on the result only after seeing the flag.
    ''' </summary>
    Private m_bThreadResult As Boolean = False
    Private m_bThreadDone As Boolean = False


    Private m_nProduceCounter As Integer

    ''' <summary>
    ''' Both are set only through SetGammaRange. The first is the last index of a transfer block,
    ''' and the second is the CRC count sent with each block.
    ''' </summary>
    Public m_Gamma_Table_Num_Max As Short

    Public m_Gamma_CRC_Num_Max As Short

    Public m_bLoadGamma As Boolean = False

    ''' <summary>
    ''' Staging copy used by SetGammaTable(Boolean, String), both when reading the panel's table and
    ''' when writing one back from Venus.m_GammaTable.
    ''' </summary>
    Public m_Lut(GAMMA_TABLE_MAX_LENGTH - 1) As sColor
    ''' <summary>
    ''' Latch for SetCalID's ID sequence; Cal_Init resets it at the start of a run.
    ''' </summary>
    Private bIsNormal As Boolean = False

    ''' <summary>
    ''' Defaults that stay in place until SetColorParameter passes both fields to
    ''' Venus.GetPWMConfig.
    ''' </summary>
    Public m_BLAdj_PWM_Max As Integer = 255
    Public m_BLAdj_PWM_Min As Integer = 45

    Private m_ComPort As Integer = 0
    Private m_SamplingNum As Integer = 0

    Private m_Gamma As Single = 0
    Private m_CTNum As Integer = 1

    ''' <summary>
    ''' Target white chromaticity. SetColorParameter passes x and y to GetCTConfig, and they then
    ''' serve as the GenGamma target and the AdjGamma target.
    ''' </summary>
    Private m_CT As sxy
    ''' <summary>
    ''' Target colour temperature value, such as 6500. It picks the OSD selection, names the gamma
    ''' files and chooses the NVRAM slot in SaveGammaToNVRAM.
    ''' </summary>
    Private m_CT_value As Integer
    Private m_DefaultCT As Integer = 0
    Public m_BLAdjType As Integer

    'for sensor error
    Public m_BLErrorRange As Integer
    Public m_BLAdjustTime As Integer
    ''' <summary>
    ''' Luminance target for backlight adjustment, set by SetTargetLV. A value of 0, which
    ''' SetTargetLV sets when no model name is known, makes Cal_Prepare throw. BL_Compensate may
    ''' replace it with a measured value.
    ''' </summary>
    Public m_BLTargetLV As Integer
    Public m_BLSetDefaultPercent As Single

    ''' <summary>
    ''' White-point tuning settings from the "CT check info" section of the ini file. Only indexes 1
    ''' to m_CTCheckNum of the two arrays are used: m_CTCheck(I) is the pattern level tuned in pass
    ''' I, and m_CTCheckAdjustPoint(I) is the block size given to SetGammaRange for that pass.
    ''' </summary>
    Private m_CTCheckErrorRangeX As Single = 0.002
    Private m_CTCheckErrorRangeY As Single = 0.002
    Private m_CTCheckAdjustTime As Integer = 0
    Private m_CTCheckNum As Integer = 0
    Private m_CTCheck(10) As Integer
    Private m_CTCheckAdjustPoint(10) As Integer

    ''' <summary>
    ''' m_GamutRGB holds the configured red, green and blue xy. SetTargetGamutRGB derives m_TarRGB
    ''' from it and m_ClippingRatio, and Cal_AdjustGamut aims at m_TarRGB.
    ''' </summary>
    Private m_GamutRGB(2) As sxy
    Private m_TarRGB(2) As sxy

    Private m_ClippingRatio As Single

    Private m_bFirstAdjGamut As Boolean
    ''' <summary>
    ''' Matrix slot passed to the 3x3 matrix read and write calls. SetColorParameter sets it from
    ''' the target colour temperature, together with m_eCTIdx.
    ''' </summary>
    Private m_nCTSelect As Integer

    ''' <summary>
    ''' Start of the current gamut adjustment window. It is reset in Cal_AdjustGamut and again when
    ''' the operator chooses to continue after the time limit.
    ''' </summary>
    Private CalibrationTimeStart As DateTime
    ''' <summary>
    ''' Set True by Cal_AdjustGamut when all four checks pass, or when the panel has no gamut
    ''' support. Cal_AdjustBL reads it to tell the first backlight pass from the pass after gamut
    ''' adjustment, and then sets it back to False.
    ''' </summary>
    Public CalibrationResult As Boolean = False

    ''' <summary>
    ''' Passed to AdjBL as the starting PWM and set to 255 at the start of each Prepare.
    ''' BL_Compensate reuses it to hold the PWM computed for each other monitor.
    ''' </summary>
    Private m_nBLSetDefaultPWM As Integer
    ''' <summary>
    ''' Passed to AdjGamma as RefDeltaGamma, indexed by OSD selection and check pass. An entry whose
    ''' three parts are all zero makes AdjGamma compute its first step from the measurement instead.
    ''' </summary>
    Private CT_AdjustDelta(8, 10) As sColor

    ''' <summary>
    ''' One entry per monitor calibrated in this run. Each holds the monitor's ID, serial number,
    ''' raw readings and last luminance, plus BLCoff_m and BLCoff_b, which BL_Compensate reads.
    ''' Cal_Init resets the list to a single entry, and SetCalID appends one per further monitor.
    ''' </summary>
    Public CalDataList As New List(Of CalibrationDataList)
#End Region

#Region "Structure"
    Public Structure sMeasurementData
        Public X As Single
        Public Y As Single
        Public Z As Single
        Public sx As Single
        Public sy As Single
        Public Lv As Single
    End Structure
#End Region

#Region "Properties"
    Property bIsCalAll() As Boolean
        Get
            Return m_bIsCalAll
        End Get
        Set(ByVal value As Boolean)
            m_bIsCalAll = value
        End Set

    End Property

    ReadOnly Property CalCnt() As Integer
        Get
            Return m_nCalCnt
        End Get
    End Property
#End Region

#Region "Public method"
    ''' <summary>
    ''' Only raises or clears the flag. The run stops at the next CheckCalCancel, which saves the
    ''' log and throws error 999.
    ''' </summary>
    Public Sub SetCancel(ByVal bIsCancel As Boolean)
        m_bIsCancel = bIsCancel
    End Sub

    ''' <summary>
    ''' MyCom is late-bound, so any object with a BaudRate property is accepted. The baud rate is
    ''' set before the chosen service's Initial receives the port. For any other selection only
    ''' m_CurrentSource changes, and Initial is called on whatever service object was set before.
    ''' </summary>
    Public Sub SetComPortServ(ByRef SourceSel As SourceSelType, ByRef MyCom As Object)

        Select Case SourceSel
            Case SourceSelType.ST_FactoryMode
                MyCom.BaudRate = 19200
                clsComPortServ = New cls_RalrivoComPort
                m_CurrentSource = SourceSelType.ST_FactoryMode

            Case SourceSelType.ST_UserMode
                MyCom.BaudRate = 9600
                clsComPortServ = New cls_CustomerPort
                m_CurrentSource = SourceSelType.ST_UserMode

            Case SourceSelType.Chroma
                MyCom.BaudRate = 115200
                clsComPortServ = New cls_Chroma
                m_CurrentSource = SourceSelType.Chroma
            Case Else
                m_CurrentSource = SourceSelType.None
        End Select
        clsComPortServ.Initial(SourceSel, MyCom)
    End Sub

    ''' <summary>
    ''' Sizes m_nRefLevel from the range. For 0 to 255 at step 16, 256 / 16 = 16, so indexes 0 to 16
    ''' hold the 16 stepped readings plus the closing one at 255 that DoMeasure adds.
    ''' </summary>
    Public Sub SetMeasure(ByRef CurrentColor As Integer, ByVal SamplingBegin As Integer, ByVal SamplingEnd As Integer, ByVal SInterval As Integer)
        ReDim m_nRefLevel((SamplingEnd - SamplingBegin + 1) / SInterval)

        nCurrentColor = CurrentColor
        nSamplingBegin = SamplingBegin
        nSamplingEnd = SamplingEnd
        nSInterval = SInterval

        Try
            If (m_bIsMeasureInitial) Then
                m_nTotalRow = 0
                m_bIsMeasureInitial = False
            End If

            If Not bStopMeasure Then
                ' A single colour is measured as given. 4 (All) measures White, Red, Green and
                ' Blue in order, each restarting the reading index at 0 so the colours line up by
                ' level.
                If nCurrentColor < 4 Then
                    DoMeasure()
                Else
                    For nColor As Integer = 0 To ColorType.Blue
                        nCurrentColor = nColor
                        DoMeasure()
                    Next nColor
                End If
            End If

            ' Reports done or stopped once all requested colours are finished.
            MsgPrint(False)

        Catch ex As MyException
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Measures the current colour at each stepped level and keeps a reading only when RawDataPrint
    ''' accepts it; a rejected reading is retried once, and a second rejection fails with error 201.
    ''' For 0 to 255 at step 16, the loop covers 0 to 240 and ends with I = 256. Since 256 - 255 = 1
    ''' is below 16, level 255 is measured as a 17th reading. With an end of 240, the loop also ends
    ''' at 256, the difference is 16, and no duplicate reading is taken.
    ''' </summary>
    Private Sub DoMeasure()
        Dim I As Integer

        m_nMeasureCnt = 0

        Try
            MsgPrint(True)

            Venus.CheckDeviceStatus(Venus.CheckDevice_t.All)

            For I = nSamplingBegin To nSamplingEnd Step nSInterval
                CheckCalCancel()

                ' Lets the form process messages between levels, so a cancel click can set the
                ' flag that CheckCalCancel polls.
                System.Windows.Forms.Application.DoEvents()

                If Not bStopMeasure Then
                    clsComPortServ.PatternOut(nCurrentColor, I)

                    If bStopMeasure Then
                        Exit Sub
                    End If

                    Venus.i1d3Measure()

                    If RawDataPrint(I) = False Then 'I = 255 is can't measure, so 1st retry. 
                        ' The rejected reading is already stored at the current index. The retry
                        ' re-sends the pattern and overwrites the same slot, because m_nMeasureCnt
                        ' has not moved.
                        clsComPortServ.PatternOut(nCurrentColor, I)
                        If bStopMeasure Then
                            Exit Sub
                        End If
                        Venus.i1d3Measure()

                        If RawDataPrint(I) = False Then 'I = 255 is can't measure, so 2nd retry. 
                            Throw New MyException(MyException.Err_Class_t.Calibration, 201)
                        End If
                    End If
                Else
                    Exit Sub
                End If

                System.Windows.Forms.Application.DoEvents()

                ' Advances only after an accepted reading, so the index always points at the next
                ' free RawData slot.
                m_nMeasureCnt += 1
            Next I

            If I - nSamplingEnd < nSInterval Then
                clsComPortServ.PatternOut(nCurrentColor, nSamplingEnd)

                Venus.i1d3Measure()
                If RawDataPrint(nSamplingEnd) = False Then 'I = 255 is can't measure, so 1st retry. 
                    clsComPortServ.PatternOut(nCurrentColor, nSamplingEnd)
                    If bStopMeasure Then
                        Exit Sub
                    End If
                    Venus.i1d3Measure()
                    If RawDataPrint(nSamplingEnd) = False Then 'I = 255 is can't measure, so 2nd retry. 
                        Throw New MyException(MyException.Err_Class_t.Calibration, 201)
                    End If
                End If
                m_nMeasureCnt += 1

            End If
        Catch ex As MyException
            Throw
        Catch ex As Exception
            ' Any other exception becomes Calibration error 299 carrying the original message.
            ' MyException passes through unchanged, so its own code survives.
            Throw New MyException(MyException.Err_Class_t.Calibration, 299, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every message goes to m_CalLog with a tab and the current time. The form's status label is
    ''' updated only when bLabelEn is True.
    ''' </summary>
    Private Sub SetCalInfo(ByVal Msg As String, ByVal bLabelEn As Boolean)
        m_CalLog = m_CalLog & Msg & vbTab & Date.Now & vbNewLine
        If bLabelEn Then
            cls_ColorCalibration_frm.SetStatusLabel(Msg)
        End If
    End Sub

    ''' <summary>
    ''' With IsFirst, the start message names the colour in nCurrentColor; otherwise the message
    ''' reports done or stopped, depending on bStopMeasure.
    ''' </summary>
    Private Sub MsgPrint(ByVal IsFirst As Boolean)
        Dim Msg As String = ""

        If IsFirst Then
            Select Case nCurrentColor
                Case ColorType.White
                    Msg = Venus.RM.GetString("IDS_CalMsg_M_003")   '>> Start [White] Measure ...
                Case ColorType.Red
                    Msg = Venus.RM.GetString("IDS_CalMsg_M_004")  '>> Start [Red] Measure ...
                Case ColorType.Green
                    Msg = Venus.RM.GetString("IDS_CalMsg_M_005")  '>> Start [Green] Measure ...
                Case ColorType.Blue
                    Msg = Venus.RM.GetString("IDS_CalMsg_M_006")  '>> Start [Blue] Measure ...
            End Select
        Else
            If Not bStopMeasure Then
                Msg = Venus.RM.GetString("IDS_CalMsg_M_007")  'Measure Done.
            Else
                Msg = Venus.RM.GetString("IDS_CalMsg_M_008")   'Stop Measure.
            End If
        End If
        SetCalInfo(Msg, True)

    End Sub

    ''' <summary>
    ''' Stores the sensor reading into the current monitor's RawData at (colour, reading index) and
    ''' the level into m_nRefLevel, then checks it. From the fifth reading on (index above 3), Lv
    ''' must be positive and not below the previous reading, and x and y must each stay within 0.15
    ''' of the previous values. For example, a previous Lv of 52.0 and a new one of 51.5 give a
    ''' delta of -0.5, which fails. The result is a boxed Boolean.
    ''' </summary>
    Private Function RawDataPrint(ByRef nLevel As Integer) As Object
        Dim msgstring As String
        Dim DrawColor As Color

        Dim dDeltaRaw As Double = 0

        Try
            Select Case nCurrentColor
                Case ColorType.White
                    DrawColor = White
                Case ColorType.Red
                    DrawColor = Salmon
                Case ColorType.Green
                    DrawColor = LightGreen
                Case ColorType.Blue
                    DrawColor = SkyBlue
            End Select

            m_nRefLevel(m_nMeasureCnt) = nLevel

            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).sx = Venus.i1d3.sx
            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).sy = Venus.i1d3.sy
            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).Lv = Venus.i1d3.Lv
            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).X = Venus.i1d3.X
            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).Y = Venus.i1d3.Y
            CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).Z = Venus.i1d3.Z

            ' The first four readings, taken at the darkest levels, skip these checks.
            If m_nMeasureCnt > 3 Then
                If CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).Lv <= 0 Then
                    SetLog("(Measurement)LV <= 0")
                    Return False
                End If

                ' Check delta LV
                dDeltaRaw = CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).Lv - CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt - 1).Lv
                If dDeltaRaw < 0 Then
                    SetLog("(Delta LV = " & dDeltaRaw & ") is Fail")
                    Return False
                End If

                ' Check delta x
                dDeltaRaw = System.Math.Abs(CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).sx - CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt - 1).sx)
                If dDeltaRaw > 0.15 Then
                    SetLog("(Delta x = " & dDeltaRaw & ") is Fail")
                    Return False
                End If

                'check delta y
                dDeltaRaw = System.Math.Abs(CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt).sy - CalDataList(m_nCalCnt - 1).RawData(nCurrentColor, m_nMeasureCnt - 1).sy)
                If dDeltaRaw > 0.15 Then
                    SetLog("(Delta y = " & dDeltaRaw & ") is Fail")
                    Return False
                End If
            End If

            ' Only accepted readings reach the grid, so m_nTotalRow counts accepted readings only.
            cls_ColorCalibration_frm.SetGridView(nLevel, m_nTotalRow, DrawColor)
            m_nTotalRow = m_nTotalRow + 1
            Return True
        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Calibration, 299, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Throws rather than returns, so the cancel unwinds through whichever step is running and
    ''' lands in the MyException handler of Cal_Process. The log has already been saved by then.
    ''' </summary>
    Private Sub CheckCalCancel()
        If m_bIsCancel Then
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_O_003"), False)
            SaveLog()
            Throw New MyException(MyException.Err_Class_t.Calibration, 999)
        End If
    End Sub

    ''' <summary>
    ''' Runs states until one sets Finish. Before each state it checks the devices and the cancel
    ''' flag, and after each it shows the new state on the form. Because steps change eNextState
    ''' ByRef, the catch blocks can show the Err_ state the failing step set. They then log the
    ''' message, save the log, mark the current monitor as failed and show the error.
    ''' </summary>
    Public Sub Cal_Process()
        Dim eNextState As CalStateType = CalStateType.Initial
        Dim strErr_msg As String = ""
        Try
            While eNextState <> CalStateType.Finish
                Venus.CheckDeviceStatus(Venus.CheckDevice_t.All)
                CheckCalCancel()

                Select Case eNextState
                    Case CalStateType.Initial
                        ' The grid is cleared at Initial and again at each Prepare, so it shows
                        ' the readings of the monitor being calibrated.
                        cls_ColorCalibration_frm.ClearGridView()
                        Cal_Init(eNextState)
                    Case CalStateType.Measure
                        Cal_Measure(eNextState)
                    Case CalStateType.ProduceLUT
                        Cal_ProduceLUT(eNextState)
                    Case CalStateType.WriteLUT
                        Cal_WriteLUT(eNextState)
                    Case CalStateType.AdjustLUT
                        Cal_AdjustLUT(eNextState)
                    Case CalStateType.Prepare
                        cls_ColorCalibration_frm.ClearGridView()
                        Cal_Prepare(eNextState)
                    Case CalStateType.AdjustBL
                        Cal_AdjustBL(eNextState)
                    Case CalStateType.AdjustGamut
                        Cal_AdjustGamut(eNextState)
                    ' Reached by Err_ states and None when a step returns without throwing. One
                    ' example is Err_Prepare after the operator answers No in Cal_Prepare.
                    Case Else
                        Throw New MyException(MyException.Err_Class_t.Calibration, 530)
                End Select

                cls_ColorCalibration_frm.CalFlow_PicBox_Changed(eNextState)

            End While

            SaveLog()

        Catch ex As MyException
            cls_ColorCalibration_frm.CalFlow_PicBox_Changed(eNextState)
            SetCalInfo(ex.msg, True)
            SaveLog()

            Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetCalStatus(Venus.ProjectStatus_t.Fail)
            Venus.SetMonitorID(Venus.GetCurrentMonitorID)
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            cls_ColorCalibration_frm.CalFlow_PicBox_Changed(eNextState)
            SetCalInfo(ex.Message, True)
            SaveLog()

            Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetCalStatus(Venus.ProjectStatus_t.Fail)
            Venus.SetMonitorID(Venus.GetCurrentMonitorID)
            ' Errors that are not MyException are shown with code 999 in front of their message.
            MsgBox("[C" & 999 & "] " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the target gamma and colour temperature from Venus and loads the white, gamut and PWM
    ''' settings. Only 6500, 9300 and 11000 change the OSD selection (to Warm, Neutral and Cool);
    ''' any other value leaves m_eCTIdx and m_nCTSelect as they were.
    ''' </summary>
    Public Sub SetColorParameter()

        With Venus
            m_Gamma = .m_sTargetGamma
            m_CT_value = .m_nTargetCT
            Venus.GetCTConfig(m_CT_value, m_CT.x, m_CT.y)

            Select Case m_CT_value
                Case 6500
                    m_eCTIdx = OSD_CTSelType.Warm
                    m_nCTSelect = OSD_CTSelType.Warm
                Case 9300
                    m_eCTIdx = OSD_CTSelType.Neutral
                    m_nCTSelect = OSD_CTSelType.Neutral
                Case 11000
                    m_eCTIdx = OSD_CTSelType.Cool
                    m_nCTSelect = OSD_CTSelType.Cool
            End Select
            'Get target Gamut x,y

            Venus.GetGamutConfig(m_ClippingRatio, m_GamutRGB)

            'Get BL Adjust Max/Min PWM value from Venus.ini
            Venus.GetPWMConfig(m_BLAdj_PWM_Max, m_BLAdj_PWM_Min)
        End With
    End Sub

    ''' <summary>
    ''' Reads the white tuning settings and returns True or throws. A missing file gives error 100,
    ''' and a failing read or conversion of any key gives error 101.
    ''' </summary>
    Private Function ReadConfigFile(ByRef iniFileName As String)
        Dim bResult As Boolean = False

        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_O_004"), True)

        Try
            With Venus
                If File.Exists(iniFileName) Then
                    m_CTCheckErrorRangeX = .GetIniInfo("CT check info", "CTCheckErrorRangeX", iniFileName)
                    m_CTCheckErrorRangeY = .GetIniInfo("CT check info", "CTCheckErrorRangeY", iniFileName)
                    m_CTCheckAdjustTime = .GetIniInfo("CT check info", "CTCheckAdjustTime", iniFileName)
                    m_CTCheckNum = .GetIniInfo("CT check info", "CTCheckNum", iniFileName)
                    ' Keys 01 to 10 fill slots 1 to 10, matching the 1-based loop in
                    ' Cal_AdjustLUT.
                    m_CTCheck(1) = .GetIniInfo("CT check info", "CTCheck01", iniFileName)
                    m_CTCheck(2) = .GetIniInfo("CT check info", "CTCheck02", iniFileName)
                    m_CTCheck(3) = .GetIniInfo("CT check info", "CTCheck03", iniFileName)
                    m_CTCheck(4) = .GetIniInfo("CT check info", "CTCheck04", iniFileName)
                    m_CTCheck(5) = .GetIniInfo("CT check info", "CTCheck05", iniFileName)
                    m_CTCheck(6) = .GetIniInfo("CT check info", "CTCheck06", iniFileName)
                    m_CTCheck(7) = .GetIniInfo("CT check info", "CTCheck07", iniFileName)
                    m_CTCheck(8) = .GetIniInfo("CT check info", "CTCheck08", iniFileName)
                    m_CTCheck(9) = .GetIniInfo("CT check info", "CTCheck09", iniFileName)
                    m_CTCheck(10) = .GetIniInfo("CT check info", "CTCheck10", iniFileName)

                    m_CTCheckAdjustPoint(1) = .GetIniInfo("CT check info", "CTAdjustPoint01", iniFileName)
                    m_CTCheckAdjustPoint(2) = .GetIniInfo("CT check info", "CTAdjustPoint02", iniFileName)
                    m_CTCheckAdjustPoint(3) = .GetIniInfo("CT check info", "CTAdjustPoint03", iniFileName)
                    m_CTCheckAdjustPoint(4) = .GetIniInfo("CT check info", "CTAdjustPoint04", iniFileName)
                    m_CTCheckAdjustPoint(5) = .GetIniInfo("CT check info", "CTAdjustPoint05", iniFileName)
                    m_CTCheckAdjustPoint(6) = .GetIniInfo("CT check info", "CTAdjustPoint06", iniFileName)
                    m_CTCheckAdjustPoint(7) = .GetIniInfo("CT check info", "CTAdjustPoint07", iniFileName)
                    m_CTCheckAdjustPoint(8) = .GetIniInfo("CT check info", "CTAdjustPoint08", iniFileName)
                    m_CTCheckAdjustPoint(9) = .GetIniInfo("CT check info", "CTAdjustPoint09", iniFileName)
                    m_CTCheckAdjustPoint(10) = .GetIniInfo("CT check info", "CTAdjustPoint10", iniFileName)

                    bResult = True
                Else
                    Throw New MyException(MyException.Err_Class_t.Calibration, 100)
                End If
            End With
        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Calibration, 101)
        End Try
        Return bResult

    End Function

    ''' <summary>
    ''' Starts a run. It clears the log, resets the SetCalID latch, reads the ini file from the
    ''' Resource folder, and resets CalDataList to one fresh entry with m_nCalCnt = 1. Both
    ''' calibration modes continue to Prepare.
    ''' </summary>
    Private Sub Cal_Init(ByRef eNextState As CalStateType)

        Dim strIniFName As String = Application.StartupPath & "\Resource\Venus.ini"

        Try
            m_CalLog = ""
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_I_001"), True)
            bIsNormal = False

            If ReadConfigFile(strIniFName) = True Then
                m_nCalCnt = 1                                   'Only calibrate one.
                ' Either branch leaves exactly one new entry, so data kept from a previous run is
                ' dropped.
                If CalDataList.Count < 1 Then
                    CalDataList.Add(New CalibrationDataList)
                Else
                    CalDataList.Clear()
                    CalDataList.Add(New CalibrationDataList)
                End If

                If m_bIsCalAll = False Then
                    eNextState = CalStateType.Prepare              'Set in only flow next state 
                Else
                    eNextState = CalStateType.Prepare
                End If
            Else
                Throw New MyException(MyException.Err_Class_t.Calibration, 101)
            End If

            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_I_002"), True)
        Catch ex As MyException
            eNextState = CalStateType.Err_Initial
            Throw
        Catch ex As Exception
            eNextState = CalStateType.Err_Initial
            Throw New MyException(MyException.Err_Class_t.Calibration, 199, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Measures all four ramps from 0 to 255 at step 16, which gives 17 readings each with the last
    ''' at 255. It then saves them as CSV and moves to ProduceLUT. These locals shadow the fields of
    ''' the same names, and SetMeasure copies them into the fields.
    ''' </summary>
    Private Sub Cal_Measure(ByRef eNextState As CalStateType)
        Dim nSamplingBegin As Integer = 0
        Dim nSamplingEnd As Integer = 255
        Dim nSInterval As Integer = 16

        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_I_001"), True)

        Try
            m_bIsMeasureInitial = True         'Measure initial.

            SetMeasure(ColorType.All, nSamplingBegin, nSamplingEnd, nSInterval)
            SaveRawData(ColorType.All)
            eNextState = CalStateType.ProduceLUT

        Catch ex As MyException
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_I_002"), True)
            eNextState = CalStateType.Err_Measure
            Throw
        Catch ex As Exception
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_I_002"), True)
            eNextState = CalStateType.Err_Measure
            Throw New MyException(MyException.Err_Class_t.Calibration, 299, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on a pool thread. Its result reaches Cal_ProduceLUT only through m_bThreadResult and
    ''' clsGammaGen, once m_bThreadDone is set.
    ''' </summary>
    Private Sub ThreadGenerateGamma()
        ' The arguments are fields that Cal_ProduceLUT prepares before queueing. The thread reads
        ' them without locking, so they must stay unchanged until the done flag is set.
        m_bThreadResult = clsGammaGen.GenGamma(m_Raw, m_nRefLevel, m_nMeasureCnt, m_xyLvGT, m_bOption, m_GaFormat, m_Slot)
        ' Set last, so once the waiting loop sees the flag, the result above has already been
        ' written.
        m_bThreadDone = True
    End Sub

    ''' <summary>
    ''' Builds the gamma table. It copies the XYZ values of the four ramps into m_Raw, sets the
    ''' white, gamma and temperature targets, and runs GenGamma on a pool thread while the UI stays
    ''' live. It then copies the library's 1-based R, G and B arrays into table indexes 0 to 1023.
    ''' On success it saves the table as CSV and moves to WriteLUT; a False result is error 301.
    ''' </summary>
    Private Sub Cal_ProduceLUT(ByRef eNextState As CalStateType)
        Dim I As Integer
        Dim J As Integer

        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_P_001"), True)

        Try
            Venus.CheckDeviceStatus(Venus.CheckDevice_t.All)

            ' Four rows (W, R, G, B) by the reading count of the last measured colour. That count
            ' equals the count of the others, because all colours share the same levels.
            ReDim m_Raw(3, m_nMeasureCnt - 1)
            m_xyLvGT(0) = m_CT.x
            m_xyLvGT(1) = m_CT.y
            m_xyLvGT(3) = m_Gamma
            m_xyLvGT(4) = m_CT_value

            If clsGammaGen Is Nothing Then
                clsGammaGen = New ColorCalibration.ColorCalibration
            End If

            For I = 0 To 3
                For J = 0 To m_nMeasureCnt - 1
                    m_Raw(I, J).X = CalDataList(m_nCalCnt - 1).RawData(I, J).X
                    m_Raw(I, J).Y = CalDataList(m_nCalCnt - 1).RawData(I, J).Y
                    m_Raw(I, J).Z = CalDataList(m_nCalCnt - 1).RawData(I, J).Z
                Next

            Next


            'Generate Gamma is time consumption, so start it now. 
            cls_ColorCalibration_frm.Cal_Timer.Enabled = True
            cls_ColorCalibration_frm.m_nProduceCounter = 0

            m_bThreadDone = False
            Dim dData As Object = New WaitCallback(AddressOf ThreadGenerateGamma)
            ThreadPool.QueueUserWorkItem(dData)

            ' The wait ends when the form's m_nProduceCounter, reset above, reaches exactly 20
            ' and the worker is done. DoEvents keeps the message loop, and with it the form's
            ' timer, running while this thread polls every 50 ms.
            While cls_ColorCalibration_frm.m_nProduceCounter <> 20 Or Not m_bThreadDone

                Application.DoEvents()
                Thread.Sleep(50)

            End While

            cls_ColorCalibration_frm.Cal_Timer.Enabled = False

            If m_bThreadResult = True Then
                For I = 1 To GAMMA_TABLE_MAX_LENGTH
                    If Venus.m_LUTBit_12 = 1 Then
                        m_GammaTable(0, I - 1) = clsGammaGen.R(I)
                        m_GammaTable(1, I - 1) = clsGammaGen.G(I)
                        m_GammaTable(2, I - 1) = clsGammaGen.B(I)
                    Else
                        ' 10-bit values are brought into the common form by multiplying by 16 and
                        ' setting the low four bits: 512 gives 8192 Or 15 = 8207.
                        m_GammaTable(0, I - 1) = (CType(clsGammaGen.R(I) * 16, Int32) Or &HF)
                        m_GammaTable(1, I - 1) = (CType(clsGammaGen.G(I) * 16, Int32) Or &HF)
                        m_GammaTable(2, I - 1) = (CType(clsGammaGen.B(I) * 16, Int32) Or &HF)
                    End If
                Next
                SaveGammaData()
                eNextState = CalStateType.WriteLUT
                SetCalInfo(Venus.RM.GetString("IDS_CalMsg_P_002"), True)
            Else
                Throw New MyException(MyException.Err_Class_t.Calibration, 301)
            End If


        Catch ex As MyException
            eNextState = CalStateType.Err_ProduceLUT
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_P_003"), True)
            Throw
        Catch ex As Exception
            eNextState = CalStateType.Err_ProduceLUT
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_P_003"), True)
            Throw New MyException(MyException.Err_Class_t.Calibration, 399, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the generated table to the panel in 32-entry blocks. bIsRead goes in as bWriting and
    ''' bIsWriting as bLoadGamma, and both are True. So WriteGammaTable writes without opening a
    ''' file dialog and sends m_GammaTable as Cal_ProduceLUT built it.
    ''' </summary>
    Private Sub Cal_WriteLUT(ByRef eNextState As CalStateType)
        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_W_001"), True)
        Try
            Dim Lut() As sColor = New sColor() {}          'LUT table

            Dim bIsRead As Boolean = True
            Dim bIsWriting As Boolean = True

            Venus.CheckDeviceStatus(Venus.CheckDevice_t.All)

            SetGammaRange(GAMMA_TABLE_UNIT_MAX)
            ' The block buffer gets indexes 0 to 31, one entry per table value sent in a block.
            ReDim Lut(m_Gamma_Table_Num_Max)
            WriteGammaTable(Lut, bIsRead, bIsWriting)

            ' Both modes continue to AdjustBL.
            If m_bIsCalAll = False Then
                eNextState = CalStateType.AdjustBL
            Else
                eNextState = CalStateType.AdjustBL
            End If

            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_W_002"), True)


        Catch ex As MyException
            eNextState = CalStateType.Err_WriteLUT
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_W_003"), True)
            Throw
        Catch ex As Exception
            eNextState = CalStateType.Err_WriteLUT
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_W_003"), True)
            Throw New MyException(MyException.Err_Class_t.Calibration, 499, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fine-tunes white at each configured level, then exports the table and saves it to NVRAM.
    ''' When m_nGamutCal is 0 it also checks the primaries. It then restores the target OSD
    ''' selection and routes on: to AdjustGamut when m_nGamutCal is 1, otherwise to Finish or to
    ''' Prepare for another monitor.
    ''' </summary>
    Private Sub Cal_AdjustLUT(ByRef eNextState As CalStateType)
        Dim strFinalPath As String

        Dim ResMsg As Integer = 0


        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ALUT_001"), True)

        Try
            Dim strGammaText As String = ""
            Dim bRet As Boolean = False
            Dim bResult As Boolean = False

            For I As Integer = 1 To m_CTCheckNum
                SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ALUT_002") & "  : " & I, True)
                bResult = False

                SetGammaRange(m_CTCheckAdjustPoint(I))
                ' The adjust time is halved and passed ByRef to an Integer parameter, so VB passes
                ' a rounded copy that rounds halves to even. For example, 15 / 2 = 7.5 becomes 8,
                ' and 13 / 2 = 6.5 becomes 6.
                bResult = AdjGamma(m_CT.x, m_CT.y, m_CTCheckErrorRangeX, m_CTCheckErrorRangeY, m_CTCheck(I), CT_AdjustDelta(m_eCTIdx, I), m_CTCheckAdjustTime / 2)
                If bResult = False Then
                    Throw New MyException(MyException.Err_Class_t.Calibration, 501)
                End If

            Next

            SetLog("Export LUT to file ...")

            SaveAdjGammaTable(strGammaText, m_xyLvGT)

            If m_bIsCalAll Then
                ' The file name carries the target value from m_xyLvGT(4), followed by the
                ' calibration count in Calibrate-all mode or the monitor ID otherwise. A single
                ' run on monitor 3 at 6500 for project P gives
                ' \Gamma\P_<yyyyMMdd_HHmmss>_6500_3.txt.
                strFinalPath = "\Gamma\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & CInt(m_xyLvGT(4)).ToString() & "_" & m_nCalCnt.ToString & ".txt"
            Else
                strFinalPath = "\Gamma\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & CInt(m_xyLvGT(4)).ToString() & "_" & Venus.GetCurrentMonitorID.ToString & ".txt"
            End If


            My.Computer.FileSystem.WriteAllText(Application.StartupPath & strFinalPath, clsGammaGen.Msg, False, System.Text.Encoding.Default)

            ' The CSV is written again here, so it holds the table after AdjGamma's patches.
            SaveGammaData()

            ' SaveGammaToNVRAM returns True or throws. So both the 510 raised here and its own 510
            ' for a failed save report the same error.
            If SaveGammaToNVRAM(m_Err_Msg) = False Then
                Throw New MyException(MyException.Err_Class_t.Calibration, 510)
            End If

            SetLog(clsComPortServ.GetMsg)

            ' When m_nGamutCal is 1, CheckWRGB runs later in Cal_AdjustBL, after the gamut step.
            If Venus.m_nGamutCal = 0 Then
                CheckWRGB(Venus.GetCurrentMonitorID)
            End If
            clsComPortServ.Wait(2000)
            ChangeCT(m_eCTIdx)
            clsComPortServ.Wait(1000)

            Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetCalStatus(Venus.ProjectStatus_t.CalSuccess)

            If Venus.m_nGamutCal = 1 Then
                eNextState = CalStateType.AdjustGamut
            End If

            If Venus.m_nGamutCal = 0 Then
                If m_bIsCalAll = False Then
                    eNextState = CalStateType.Finish
                    Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                    MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                Else

                    ' On Yes the counter is raised and the next ID chosen as the state moves to
                    ' Prepare. A count above m_nTVWallTotal is an error.
                    If m_nCalCnt < Venus.m_nTVWallTotal Then 'Change the next cal sequence. 
                        ResMsg = MsgBox(Venus.RM.GetString("IDS_CalMsg_F_ALUT_005"), MsgBoxStyle.YesNo)
                        If ResMsg = MsgBoxResult.Yes Then
                            eNextState = CalStateType.Prepare                'Set in only flow next state 
                            m_nCalCnt = m_nCalCnt + 1
                            SetCalID()
                            cls_ColorCalibration_frm.Cal_UI_Initial(Venus.GetCurrentMonitorID)
                        Else
                            eNextState = CalStateType.Finish
                            Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                            MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                        End If
                    Else
                        If m_nCalCnt = Venus.m_nTVWallTotal Then
                            eNextState = CalStateType.Finish
                            Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                            MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                        Else
                            eNextState = CalStateType.Err_AdjustLUT
                            Throw New MyException(MyException.Err_Class_t.Calibration, 530)
                        End If
                    End If
                End If
            End If


            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ALUT_003"), True)    '>> Fine Tune LUT Success 

        Catch ex As MyException
            ' If eNextState already equals Prepare, the failure came after the Yes answer, while
            ' SetCalID or Cal_UI_Initial ran. It is then reported as Err_Initial instead of
            ' Err_AdjustLUT.
            If eNextState = CalStateType.Prepare Then
                SetCalInfo("", False)
                eNextState = CalStateType.Err_Initial
            Else
                SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ALUT_004"), True)
                eNextState = CalStateType.Err_AdjustLUT
            End If
            Throw
        Catch ex As Exception
            If eNextState = CalStateType.Prepare Then
                SetCalInfo("", False)
                eNextState = CalStateType.Err_Initial
            Else
                SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ALUT_004"), True)
                eNextState = CalStateType.Err_AdjustLUT
            End If
            Throw New MyException(MyException.Err_Class_t.Calibration, 599, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Gets one monitor ready. It records the ID and serial number, logs the settings, waits out
    ''' the warm-up time, has the operator place the sensor, resets the panel, picks the luminance
    ''' target, and runs backlight compensation before moving to Measure. The reading must first
    ''' reach 30% of the target: a target of 400 needs at least 120, otherwise error 111.
    ''' </summary>
    Private Sub Cal_Prepare(ByRef eNextState As CalStateType)
        Dim bReuslt As Boolean = False
        Dim nLoopCnt As Integer = 0
        Dim nStableTime As Integer = 0

        ' Each monitor starts backlight adjustment from PWM 255 and begins with a fresh gamut
        ' pass.
        m_nBLSetDefaultPWM = 255
        m_bFirstAdjGamut = True

        Try
            CalDataList(m_nCalCnt - 1).ID = Venus.GetCurrentMonitorID
            CalDataList(m_nCalCnt - 1).SN = clsComPortServ.GETFunction(USER_GET_SN)

            Venus.CheckDeviceStatus(Venus.CheckDevice_t.RS232)
            ' The warm-up time is read from the panel after a serial link check, and passed to
            ' CheckWarmUpTime below.
            nStableTime = clsComPortServ.GETFunction(USER_POWER_ON_TIME)

            cls_ColorCalibration_frm.SetStatusLabel("")

            SetLog("===== Calibration setting =====")
            SetLog("ID = " & Format(CalDataList(m_nCalCnt - 1).ID, "00"))
            SetLog("SN = " & Format(CalDataList(m_nCalCnt - 1).SN, "00000"))
            SetLog("Target CIE xy = " & m_CT.x.ToString & " , " & m_CT.y.ToString)
            SetLog("Target brightness = " & Venus.m_cTargetBL)
            SetLog("Warm up time = " & nStableTime.ToString)
            SetLog("Calibrate all = " & m_bIsCalAll.ToString)
            SetLog("===============================" & vbNewLine)
            cls_ColorCalibration_frm.SetStatusLabel("")

            Venus.CheckWarmUpTime(nStableTime)

            ' A No answer leaves without an exception. Err_Prepare then reaches Case Else in
            ' Cal_Process, which throws 530.
            If DisplayMovei1d3() = False Then
                eNextState = CalStateType.Err_Prepare
                Exit Sub
            End If

            If SetPanelToLinearGamma() = True Then
                SetTargetLV()

                SetLog("Set Target Lux = " & m_BLTargetLV & vbNewLine)
                ' SetTargetLV gives 0 when the model name is missing. Any zero target is reported
                ' as serial error 200.
                If m_BLTargetLV = 0 Then
                    Throw New MyException(MyException.Err_Class_t.RS232, 200)
                Else
                    SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_002"), True)

                    If clsAdjBL.Get_Lv < (m_BLTargetLV * 0.3) Then
                        Throw New MyException(MyException.Err_Class_t.Calibration, 111)
                    End If

                    If BL_Compensate() = False Then
                        Throw New MyException(MyException.Err_Class_t.Calibration, 121)
                    Else
                        ' LastLv keeps the luminance after compensation. BL_Compensate compares it
                        ' against later targets when it visits this monitor's entry.
                        CalDataList(m_nCalCnt - 1).LastLv = clsAdjBL.Get_Lv
                        eNextState = CalStateType.Measure
                        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_005"), True)
                        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_006"), True)
                    End If
                End If
            End If

        Catch ex As MyException
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_003"), True)
            eNextState = CalStateType.Err_Prepare
            Throw
        Catch ex As Exception
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_003"), True)
            eNextState = CalStateType.Err_Prepare
            Throw New MyException(MyException.Err_Class_t.Calibration, 119, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' With m_nGamutCal at 1, the first pass (CalibrationResult False) compensates and goes to
    ''' AdjustLUT. The pass after Cal_AdjustGamut compensates again, checks W, R, G and B, clears
    ''' CalibrationResult for the next monitor, and finishes or moves to another monitor. Otherwise
    ''' it compensates and goes to AdjustLUT. BL_Compensate returns True or throws.
    ''' </summary>
    Private Sub Cal_AdjustBL(ByRef eNextState As CalStateType)
        Dim bBackLightAdjustResult As Boolean = False
        Dim bERRResult As Boolean = False
        Dim bIsAdjust As Boolean = False

        Dim ResMsg As Integer = 0


        SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ABL_001"), True)

        Try

            If Venus.m_nGamutCal = 1 Then
                If CalibrationResult = False Then
                    bBackLightAdjustResult = BL_Compensate()
                    eNextState = CalStateType.AdjustLUT
                Else
                    bBackLightAdjustResult = BL_Compensate()
                    CheckWRGB(Venus.GetCurrentMonitorID)
                    CalibrationResult = False

                    If m_bIsCalAll = False Then 'don't calibrate all monitor.
                        MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                        Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                        eNextState = CalStateType.Finish
                    Else
                        ' In Calibrate-all mode the operator is asked whether to continue while
                        ' monitors remain. Yes raises m_nCalCnt and selects the next ID through
                        ' SetCalID; No finishes. A count already past m_nTVWallTotal is error 530.
                        If m_nCalCnt < Venus.m_nTVWallTotal Then 'Change the next cal sequence. 
                            ResMsg = MsgBox(Venus.RM.GetString("IDS_CalMsg_F_ALUT_005"), MsgBoxStyle.YesNo)
                            If ResMsg = MsgBoxResult.Yes Then
                                eNextState = CalStateType.Prepare                'Set in only flow next state 
                                m_nCalCnt = m_nCalCnt + 1
                                SetCalID()
                                cls_ColorCalibration_frm.Cal_UI_Initial(Venus.GetCurrentMonitorID)
                            Else
                                eNextState = CalStateType.Finish
                                Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                                MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                            End If
                        Else
                            If m_nCalCnt = Venus.m_nTVWallTotal Then
                                eNextState = CalStateType.Finish
                                Venus.SetMonitorID(Venus.GetCurrentMonitorID)
                                MsgBox(Venus.RM.GetString("IDS_Cal_Done"))
                            Else
                                eNextState = CalStateType.Err_AdjustBL
                                Throw New MyException(MyException.Err_Class_t.Calibration, 530)
                            End If
                        End If
                    End If
                End If
            Else
                bBackLightAdjustResult = BL_Compensate()
                eNextState = CalStateType.AdjustLUT
            End If

        Catch ex As MyException
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ABL_003"), True)
            eNextState = CalStateType.Err_AdjustBL
            Throw
        Catch ex As Exception
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_ABL_003"), True)
            eNextState = CalStateType.Err_AdjustBL
            Throw New MyException(MyException.Err_Class_t.Calibration, 129, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the OSD colour temperature selection once, after up to two source checks 2 s apart. A
    ''' status of 1 counts as a source. When the second check also fails, it waits another 2 s,
    ''' sends the selection anyway, and marks the monitor as having no source.
    ''' </summary>
    Public Sub ChangeCT(ByVal TargetCT As OSD_CTSelType)

        If clsComPortServ.GETFunction(USER_SOURCE_STATUS) = 1 Then
            clsComPortServ.SETFunction(TargetCT, USER_CT_SELECT)
            SetLog("-> Source is OK! Change CT to Target.")
        Else
            clsComPortServ.Wait(2000)
            If clsComPortServ.GETFunction(USER_SOURCE_STATUS) = 1 Then
                clsComPortServ.SETFunction(TargetCT, USER_CT_SELECT)
                SetLog("-> Source is OK! Change CT to Target..")
            Else
                clsComPortServ.Wait(2000)
                clsComPortServ.SETFunction(TargetCT, USER_CT_SELECT)
                Venus.m_TVWall_items(Venus.GetCurrentMonitorID).SetSourceStatus(Venus.SourceStatus_t.NoSource)
                SetLog("-> Source isn't OK!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the Combine center pattern while the operator places the sensor, then sends Disable
    ''' whatever the answer. Returns True only for Yes.
    ''' </summary>
    Private Function DisplayMovei1d3()
        Dim strMsg As String = ""
        Dim strResult As String = ""
        Dim nCenterPattern As Short = CenterPatternType_t.Combine
        Dim bIsWhite As Boolean = False

        clsComPortServ.SETFunction(nCenterPattern, USER_CENTER_PATTERN)

        strMsg = Venus.RM.GetString("IDS_CalMsg_O_002") & " : ID = " & Venus.GetCurrentMonitorID
        ' The numeric result is held as text, for example "6" for Yes. The comparison below
        ' converts it back to a number.
        strResult = CInt(MsgBox(strMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo))

        nCenterPattern = CenterPatternType_t.Disable

        clsComPortServ.SETFunction(nCenterPattern, USER_CENTER_PATTERN)    ' off

        If strResult = MsgBoxResult.Yes Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Appends an entry for the next monitor and picks its ID. When the first monitor's ID is 1,
    ''' IDs run 2, 3, 4 from m_nCalCnt. Otherwise they follow m_nCalCnt - 1 until that equals the
    ''' first ID; after that bIsNormal latches and they follow m_nCalCnt. A first ID of 3 gives 3,
    ''' 1, 2, 4, 5. The chosen ID is then selected for later port calls.
    ''' </summary>
    Private Sub SetCalID()
        Dim nLoopCnt As Integer = 0
        CalDataList.Add(New CalibrationDataList)

        If CalDataList(0).ID <> 1 Then

            If m_nCalCnt - 1 = CalDataList(0).ID Then
                bIsNormal = True
            End If

            If bIsNormal = False Then
                CalDataList(m_nCalCnt - 1).ID = m_nCalCnt - 1
            Else
                CalDataList(m_nCalCnt - 1).ID = m_nCalCnt
            End If
        Else
            CalDataList(m_nCalCnt - 1).ID = m_nCalCnt
        End If
        Venus.SetMonitorID(CalDataList(m_nCalCnt - 1).ID)

    End Sub

    ''' <summary>
    ''' Adjusts the current monitor's backlight to m_BLTargetLV, then carries that target to the
    ''' other monitors already in CalDataList. If adjustment fails with an automatic target, PWM max
    ''' goes to 255 and the measured luminance becomes the new target; with a fixed target, failure
    ''' is error 121. Each reachable other monitor gets the PWM that CalculatePWMValue derives from
    ''' the target and its BLCoff_m and BLCoff_b. A warning appears when its LastLv differs by 100
    ''' or more, such as 480 against 350. Returns True or throws.
    ''' </summary>
    Private Function BL_Compensate()
        Dim bResult As Boolean = False
        Dim GammaGen As New ColorCalibration.ColorCalibration
        Dim J As Integer = 0
        Dim bIsDone As Boolean = False
        Dim bIsAuto As Boolean = True
        Dim CalID As Integer = Venus.GetCurrentMonitorID

        Dim nSearchID As Integer
        Dim nTemp As Integer

        Dim nBLAdjMIN As Integer
        Dim nBLAdjMAX As Integer
        Dim nTaget As Integer

        Try

            bResult = clsAdjBL.AdjBL(m_BLAdjType, m_nBLSetDefaultPWM, m_BLTargetLV, m_BLErrorRange, bIsAuto)

            If bResult = False Then
                SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_003"), True)
                ' The entries are visited by their stored IDs. The entry with the current ID is
                ' skipped, and a monitor without a serial link only raises a warning.
                If Venus.CheckTargetBLIsAuto = True Then
                    clsComPortServ.SETFunction(255, USER_PWM_MAX) 'Set PWM Max = 255 
                    m_BLTargetLV = clsAdjBL.Get_Lv
                    SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_007"), True)
                    If CalDataList.Count > 1 Then
                        For J = 0 To CalDataList.Count - 1
                            ''check monitor is connect 
                            If CalDataList(m_nCalCnt - 1).ID <> CalDataList(J).ID Then
                                If Venus.m_TVWall_items(CalDataList(J).ID).GetRS232Connect = False Then
                                    MsgBox(Venus.RM.GetString("IDS_WARNING") & "!ID : " & CalDataList(J).ID & Venus.RM.GetString("IDS_CalMsg_F_P_012"))
                                Else
                                    Venus.SetMonitorID(CalDataList(J).ID)
                                    m_nBLSetDefaultPWM = GammaGen.CalculatePWMValue(m_BLTargetLV, CalDataList(J).BLCoff_m, CalDataList(J).BLCoff_b)
                                    clsComPortServ.SETFunction(m_nBLSetDefaultPWM, USER_PWM_MAX)

                                    If Math.Abs(CalDataList(J).LastLv - m_BLTargetLV) >= 100 Then
                                        MsgBox(Venus.RM.GetString("IDS_CalMsg_F_P_010"))
                                    End If
                                End If
                            End If
                        Next
                    End If
                Else
                    SetCalInfo(Venus.RM.GetString("IDS_CalMsg_F_P_008") & Venus.RM.GetString("IDS_CalMsg_F_P_009") & Venus.m_cTargetBL.ToString, True)
                    Throw New MyException(MyException.Err_Class_t.Calibration, 121)
                End If
            Else

                If CalDataList.Count > 1 Then
                    For J = 0 To CalDataList.Count - 1

                        If CalDataList(m_nCalCnt - 1).ID <> CalDataList(J).ID Then
                            Venus.SetMonitorID(CalDataList(J).ID)
                            ''check monitor is connect 
                            Venus.DoConnection(False)
                            If Venus.m_TVWall_items(CalDataList(J).ID).GetRS232Connect = False Then
                                MsgBox(Venus.RM.GetString("IDS_WARNING") & "!ID : " & CalDataList(J).ID & Venus.RM.GetString("IDS_CalMsg_F_P_012"))
                            Else
                                m_nBLSetDefaultPWM = GammaGen.CalculatePWMValue(m_BLTargetLV, CalDataList(J).BLCoff_m, CalDataList(J).BLCoff_b)
                                clsComPortServ.SETFunction(m_nBLSetDefaultPWM, USER_PWM_MAX)

                                If Math.Abs(CalDataList(J).LastLv - m_BLTargetLV) >= 100 Then
                                    MsgBox(Venus.RM.GetString("IDS_CalMsg_F_P_010"))
                                End If
                            End If
                        End If
                    Next
                    Venus.SetMonitorID(CalID)
                End If
            End If

            bIsDone = True
            ' Both paths finish by selecting the current entry's monitor again, because the loops
            ' may have left another monitor selected.
            Venus.SetMonitorID(CalDataList(m_nCalCnt - 1).ID)

            Return bIsDone
        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Calibration, 129, ex.Message)
        End Try

    End Function



    ''' <summary>
    ''' Chooses the luminance target. It is 0 when the monitor's model name is empty or "-". In
    ''' automatic mode it is a fixed 580 for one specific model name, or the monitor's own target
    ''' for any other. Outside automatic mode it is Venus.m_cTargetBL.
    ''' </summary>
    Private Sub SetTargetLV()
        Dim nDiffLG As Integer
        Dim nCount As Integer = 0
        Dim nLoopCnt As Integer = 1
        Dim fStep As Single = 1.0
        Dim nResult As Integer = 0
        Dim nFlag As Integer = 0
        Dim nTempVal As Integer = 0
        Dim strModel As String = ""

        SetLog("->Set target brightness  ")

        strModel = Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetModel_Name

        If strModel <> "" And strModel <> "-" Then
            If Venus.CheckTargetBLIsAuto = True Then

                If strModel = "PH550" Then
                    m_BLTargetLV = 580           'Disable Calibration Algorithm
                Else
                    m_BLTargetLV = Venus.m_TVWall_items(Venus.GetCurrentMonitorID).GetTargetLv       'Enable CalibrationAlgorithm
                End If

            Else
                m_BLTargetLV = Venus.m_cTargetBL
            End If
        Else
            m_BLTargetLV = 0
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Puts the panel in a known state: Standard mode, PWM max 255, backlight 100, CT select
    ''' Custom, brightness and contrast 50. It ends on full white, so the next
    ''' luminance reading is at level 255. Returns True or throws; other exceptions are reported as
    ''' 101.
    ''' </summary>
    Private Function SetPanelToLinearGamma()
        Dim bWrState As Boolean = False
        Application.DoEvents()

        Try
            SetLog("->Set enviroment to linear gamma  ")

            clsComPortServ.SETFunction(PictureModeType.Standard, USER_PICTURE_MODE)
            clsComPortServ.PatternOut(ColorType.White, 0)

            clsComPortServ.SetPWMMax(255)
            clsComPortServ.SETFunction(100, USER_BACKLIGHT)
            clsComPortServ.SETFunction(OSD_CTSelType.Custom, USER_CT_SELECT)
            clsComPortServ.SETFunction(50, USER_BRIGHTNES)
            clsComPortServ.SETFunction(50, USER_CONTRAST)

            clsComPortServ.PatternOut(ColorType.White, 255)

            bWrState = True

        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Calibration, 101)
        End Try
        Application.DoEvents()

        Return bWrState

    End Function

    ''' <summary>
    ''' Writes the whole log to a new file under Log beside the executable, replacing any file of
    ''' the same name. Calibrate-all runs end in _CalibrateAll_Log.txt; single runs end in the
    ''' two-digit monitor ID, such as _M03_Log.txt for monitor 3.
    ''' </summary>
    Public Sub SaveLog()
        Dim strFinalPath As String

        If m_bIsCalAll Then
            strFinalPath = "\Log\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_CalibrateAll_Log.txt"
        Else
            strFinalPath = "\Log\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_M" & Format(Venus.GetCurrentMonitorID, "00") & "_Log.txt"
        End If
        My.Computer.FileSystem.WriteAllText(Application.StartupPath & strFinalPath, m_CalLog, False, System.Text.Encoding.Default)
    End Sub

    ''' <summary>
    ''' Writes m_GammaTable as CSV under Gamma. WriteLine adds a quoted header, then there is one
    ''' row per level with a four-digit level and the R, G and B values, each followed by a comma.
    ''' In Calibrate-all mode the monitor ID and target value are joined without a separator, so
    ''' monitor 3 at 6500 gives _36500_Gamma.csv. Single runs use the count instead, giving
    ''' _16500_Gamma.csv.
    ''' </summary>
    Private Sub SaveGammaData()
        Dim strGammaFilePath(2) As String
        Dim FileName As String = ""
        Dim nCount As Integer = 0
        Dim strPrefix As String = ""
        Dim nFileNum As Integer
        Dim I As Integer, K As Integer

        If m_bIsCalAll Then
            FileName = Application.StartupPath & "\Gamma\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & Venus.GetCurrentMonitorID.ToString & m_CT_value.ToString & "_Gamma.csv"
        Else
            FileName = Application.StartupPath & "\Gamma\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & m_nCalCnt.ToString & m_CT_value.ToString & "_Gamma.csv"
        End If

        FileName = Mid(FileName, 1, InStrRev(FileName, ".")) & "csv"

        nFileNum = FreeFile()
        FileOpen(nFileNum, FileName, OpenMode.Output, OpenAccess.Write, OpenShare.[Shared])

        WriteLine(nFileNum, "Level", "R", "G", "B")

        For I = 0 To 1023
            Print(nFileNum, Format(I, "0000") & ",")

            For K = 0 To 2
                Print(nFileNum, CStr(m_GammaTable(K, I)) & ",")
            Next K

            PrintLine(nFileNum, "")

        Next I

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Writes the current monitor's ramps as CSV under Log. For All, the first header row labels
    ''' the colour groups, and the second starts with the reading count. Each data row holds the
    ''' three-digit index, the level, white x, y and Lv, and X, Y, Z for W, R, G and B. The data
    ''' layout is the same for any ColorSel; only the headers change.
    ''' </summary>
    Private Sub SaveRawData(ByRef ColorSel As UShort)
        Dim strGammaTable(GAMMA_TABLE_MAX_LENGTH + 16, 9) As String

        Dim FileName As String = ""
        Dim nCount As Integer = 0
        Dim strPrefix As String = ""
        Dim nFileNum As Integer
        Dim I As Integer, K As Integer
        Const LevelMax = 1040
        Const ColorMax = 9

        If m_bIsCalAll Then
            FileName = Application.StartupPath & "\Log\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & Venus.GetCurrentMonitorID.ToString & "_RawData.csv"
        Else
            FileName = Application.StartupPath & "\Log\" & Venus.m_cProjectName & "_" & Date.Now.ToString("yyyyMMdd_HHmmss") & "_" & m_nCalCnt.ToString & "_RawData.csv"
        End If

        FileName = Mid(FileName, 1, InStrRev(FileName, ".")) & "csv"

        nFileNum = FreeFile()
        FileOpen(nFileNum, FileName, OpenMode.Output, OpenAccess.Write, OpenShare.[Shared])

        Select Case ColorSel
            Case ColorType.White
                WriteLine(nFileNum, "W")
                WriteLine(nFileNum, m_nMeasureCnt, "Level", "x", "y", "L", "X", "Y", "Z")
            Case ColorType.Red
                WriteLine(nFileNum, "R")
                WriteLine(nFileNum, m_nMeasureCnt, "Level", "x", "y", "L", "X", "Y", "Z")
            Case ColorType.Green
                WriteLine(nFileNum, "G")
                WriteLine(nFileNum, m_nMeasureCnt, "Level", "x", "y", "L", "X", "Y", "Z")
            Case ColorType.Blue
                WriteLine(nFileNum, "B")
                WriteLine(nFileNum, m_nMeasureCnt, "Level", "x", "y", "L", "X", "Y", "Z")
            Case ColorType.All
                WriteLine(nFileNum, "", "", "W", "", "", "", "", "", "R", "", "", "G", "", "", "B", "")
                WriteLine(nFileNum, m_nMeasureCnt, "Level", "x", "y", "L", "X", "Y", "Z", "X", "Y", "Z", "X", "Y", "Z", "X", "Y", "Z")

        End Select

        For I = 0 To m_nMeasureCnt - 1
            Print(nFileNum, Format(I, "000") & ",")

            Print(nFileNum, CStr(m_nRefLevel(I)) & ",")

            For K = 0 To 3
                If K = 0 Then
                    Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).sx & ",")           'x
                    Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).sy & ",")           'y
                    Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).Lv & ",")           'Lv
                End If
                Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).X & ",")            'X
                Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).Y & ",")            'Y
                Print(nFileNum, CalDataList(m_nCalCnt - 1).RawData(K, I).Z & ",")            'Z
            Next K

            PrintLine(nFileNum, "")

        Next I

        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' AdjRange is the last index of a block, so a block holds AdjRange + 1 entries. The CRC count
    ''' is 10, plus 6 per entry, plus 3: 31 gives 205 and 15 gives 109.
    ''' </summary>
    Public Sub SetGammaRange(ByVal AdjRange As Short)               'AdjRange group max count =31
        m_Gamma_Table_Num_Max = AdjRange
        m_Gamma_CRC_Num_Max = 10 + (6 * (m_Gamma_Table_Num_Max + 1)) + 3
    End Sub

    ''' <summary>
    ''' Saves the table the panel holds into the NVRAM slot named after the target value, then waits
    ''' 1 s. For example, 6500 maps to D6500, which is 4. Returns True or throws, and ErrMsg is left
    ''' as it was.
    ''' </summary>
    Public Function SaveGammaToNVRAM(ByRef ErrMsg As String)
        Dim bResult As Boolean = False
        Dim CTSel As UShort

        Try

            ' Parse accepts only member names, so a target such as 6000 throws and surfaces as
            ' error 510.
            CTSel = [Enum].Parse(GetType(CTMappingType), "D" & m_CT_value)
            SetLog("Save LUT to NVRAM ..." & CTSel)
            clsComPortServ.SetSaveGammaToNVRAM(CTSel)
            clsComPortServ.Wait(1000)

            bResult = True

        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Calibration, 510)
        End Try

        Return bResult

    End Function

    ''' <summary>
    ''' Moves the table between the panel and Venus.m_GammaTable as comma-separated text, together
    ''' with the 3x3 matrix for m_nCTSelect. Reading fetches 32 blocks of 32 entries into m_Lut and
    ''' appends each level to the three strings. Writing sends the matrix, parses the strings back
    ''' into m_Lut, sends the 32 blocks 200 ms apart, and saves to NVRAM.
    ''' </summary>
    Public Function SetGammaTable(ByVal bIsWrite As Boolean, ByRef strErr_msg As String)
        Dim bReuslt As Boolean = False
        Dim I As Integer
        Dim J As Integer

        Dim strRed(GAMMA_TABLE_MAX_LENGTH - 1) As String
        Dim strGreen(GAMMA_TABLE_MAX_LENGTH - 1) As String
        Dim strBlue(GAMMA_TABLE_MAX_LENGTH - 1) As String

        Dim LUT(GAMMA_TABLE_UNIT_MAX) As sColor      'LUT table

        Dim split_char() As Char = {","c, "="c}
        Try

            Dim nCTSelected As UShort

            If Not bIsWrite Then
                SetGammaRange(GAMMA_TABLE_UNIT_MAX)
                For J = 0 To 1023 Step GAMMA_TABLE_UNIT_MAX + 1
                    ' Each call covers entries J to J + 31 of m_Lut: 0 to 31, then 32 to 63, up to
                    ' 992 to 1023.
                    clsComPortServ.GETGammaLUTFunction(J, J + GAMMA_TABLE_UNIT_MAX + 1, m_Lut, m_Gamma_CRC_Num_Max, m_Gamma_Table_Num_Max)
                Next

                For J = 0 To 1023
                    ' Each value is added after whatever the strings already hold, followed by a
                    ' comma.
                    Venus.m_GammaTable(0) = Venus.m_GammaTable(0) & m_Lut(J).Red & ","
                    Venus.m_GammaTable(1) = Venus.m_GammaTable(1) & m_Lut(J).Green & ","
                    Venus.m_GammaTable(2) = Venus.m_GammaTable(2) & m_Lut(J).Blue & ","
                Next J

                nCTSelected = m_nCTSelect
                clsComPortServ.GET3x3MatrixFunction(nCTSelected, Venus.m_3x3Matrix)
                m_nCTSelect = nCTSelected
            Else
                nCTSelected = m_nCTSelect
                clsComPortServ.SET3x3MatrixFunction(nCTSelected, Venus.m_3x3Matrix)
                m_nCTSelect = nCTSelected
                ' Split accepts both ',' and '=' as separators. Only the first 1024 fields are
                ' used, one per level.
                strRed = Venus.m_GammaTable(0).Split(split_char)
                strGreen = Venus.m_GammaTable(1).Split(split_char)
                strBlue = Venus.m_GammaTable(2).Split(split_char)

                For J = 0 To 1023
                    m_Lut(J).Red = strRed(J)
                    m_Lut(J).Green = strGreen(J)
                    m_Lut(J).Blue = strBlue(J)
                Next J

                ''Write Gamma
                SetGammaRange(GAMMA_TABLE_UNIT_MAX)

                For J = 0 To 1024 - m_Gamma_Table_Num_Max Step m_Gamma_Table_Num_Max + 1 'J goes 0, 32, 64 ... 992
                    For I = 0 To m_Gamma_Table_Num_Max
                        LUT(I).Red = m_Lut(J + I).Red
                        LUT(I).Green = m_Lut(J + I).Green
                        LUT(I).Blue = m_Lut(J + I).Blue
                    Next I
                    clsComPortServ.Wait(200)

                    clsComPortServ.SETGammaLUTFunction(LUT, J, m_Gamma_CRC_Num_Max, m_Gamma_Table_Num_Max)       '32 range one time

                Next J

                If SaveGammaToNVRAM(m_Err_Msg) = False Then
                    Throw New System.Exception
                End If
            End If

            bReuslt = True
        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 299, ex.Message)
        End Try

        Return bReuslt
    End Function

    ''' <summary>
    ''' On write, sends Venus.m_PWMValue as the PWM maximum; on read, loads the panel's USER_PWM_MAX
    ''' into it. Returns True or throws, with other failures reported as Tool error 299.
    ''' </summary>
    Public Function SetPWMValue(ByVal bIsWrite As Boolean, ByRef strErr_msg As String)
        Dim bReuslt As Boolean = False
        Dim nPWMValue As Integer = 0

        Try
            If bIsWrite Then
                clsComPortServ.SetPWMMax(Venus.m_PWMValue)
            Else
                Venus.m_PWMValue = clsComPortServ.GETFunction(USER_PWM_MAX)
            End If

            bReuslt = True

        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 299, ex.Message)
        End Try

        Return bReuslt
    End Function

    ''' <summary>
    ''' Sends m_GammaTable in blocks of m_Gamma_Table_Num_Max + 1 entries. Blocks start at 0 and
    ''' step by the block size while the start is at most 1024 minus the last index. With 31, the
    ''' starts run from 0 to 992, giving 32 blocks that end at entry 1023. Unless bLoadGamma is
    ''' True, it first opens LoadGammaTable's file dialog. GammaValue needs at least
    ''' m_Gamma_Table_Num_Max + 1 entries.
    ''' </summary>
    Public Sub WriteGammaTable(ByRef GammaValue() As sColor, ByVal bWriting As Boolean, ByVal bLoadGamma As Boolean)
        Dim I As Integer
        Dim J As Integer
        Dim strMsg As String = Venus.RM.GetString("IDS_CalMsg_W_001")

        If Not bLoadGamma Then
            LoadGammaTable()
        End If

        I = 0
        If bWriting Then

            While I <= 1024 - m_Gamma_Table_Num_Max 'Gamma_Table_Num_Max is count 

                CheckCalCancel()

                For J = 0 To m_Gamma_Table_Num_Max  'Gamma_Table_Num_Max is count 
                    GammaValue(J).Red = m_GammaTable(0, I + J)
                    GammaValue(J).Green = m_GammaTable(1, I + J)
                    GammaValue(J).Blue = m_GammaTable(2, I + J)
                Next J

                clsComPortServ.SETGammaLUTFunction(GammaValue, I, m_Gamma_CRC_Num_Max, m_Gamma_Table_Num_Max)


                ' One dot per block on the status label shows progress.
                strMsg = strMsg & " ."
                cls_ColorCalibration_frm.SetStatusLabel(strMsg)

                SetLog("-> WriteGammaTable: " & I)

                I = I + m_Gamma_Table_Num_Max + 1         'count  
            End While

        End If
    End Sub

    ''' <summary>
    ''' Lets the operator pick a comma-separated file and loads it into m_GammaTable. Cancelling the
    ''' dialog leaves the table and m_bLoadGamma untouched.
    ''' </summary>
    Public Sub LoadGammaTable()
        Dim CommandDia As New OpenFileDialog
        Dim arrResult As New ArrayList

        If CommandDia.ShowDialog = Windows.Forms.DialogResult.OK Then
            With My.Computer.FileSystem.OpenTextFieldParser(CommandDia.FileName)
                If String.IsNullOrEmpty(CommandDia.FileName) Then
                    Exit Sub
                End If

                .SetDelimiters(",")
                Try
                    While Not .EndOfData
                        arrResult.Add(.ReadFields)
                    End While

                Finally
                    .Close()
                End Try
            End With

            ' Each CSV row is one colour (R, G, B in rows 0..2) and each column a level, so every
            ' row needs 1024 fields. Level 0 is forced to 0 whatever the file holds. A parse error
            ' reaches the caller before the table is touched.
            For ColorIdx As Integer = 0 To 2
                For LevelIdx As Integer = 0 To 1023

                    If LevelIdx = 0 Then                    'Whether switch off
                        m_GammaTable(ColorIdx, LevelIdx) = 0
                    Else
                        If Venus.m_LUTBit_12 = 1 Then            ' Raw -> Bits(12)
                            m_GammaTable(ColorIdx, LevelIdx) = arrResult(ColorIdx)(LevelIdx)
                        Else                                        'Bits(10) -> Bits(12)
                            ' 10-bit file values get the same scaling as in Cal_ProduceLUT: 300
                            ' becomes 300 * 16 Or 15 = 4815.
                            m_GammaTable(ColorIdx, LevelIdx) = CInt((arrResult(ColorIdx)(LevelIdx) * 16) Or 15)
                        End If
                    End If

                Next LevelIdx
            Next ColorIdx

            m_bLoadGamma = True
        End If


    End Sub

    ''' <summary>
    ''' Unlike SetCalInfo, it adds no timestamp and does not touch the status label.
    ''' </summary>
    Public Sub SetLog(ByRef msg As String)
        m_CalLog = m_CalLog & msg & vbNewLine
    End Sub

    ''' <summary>
    ''' Brings the measured white xy at one pattern level within range of the target by editing a
    ''' window of the gamma table around that level. It measures up to AdjTimes + 1 times. Each
    ''' out-of-range reading computes a delta, applies it to the window copy, and sends that window
    ''' to the panel. Returns True only when both x and y fall inside their ranges; the patched
    ''' window is then copied into m_GammaTable.
    ''' </summary>
    Public Function AdjGamma(ByRef xTarget As Single, ByRef yTarget As Single, ByRef ERROR_RANGE_X As Single, ByRef ERROR_RANGE_Y As Single, ByRef AdjustLevel As Integer, ByRef RefDeltaGamma As sColor, ByRef AdjTimes As Integer)
        Dim GammaGen As New ColorCalibration.ColorCalibration
        Dim Delta As sColor
        Dim gammaDelta As sColor

        Dim I As Integer
        Dim nOffset As Integer
        Dim nLength As Integer
        Dim xDeltaX As Single = 0       'For Tool Delta 
        Dim yDeltaY As Single = 0       'For Tool Delta 
        Dim GammaValue_Adj(m_Gamma_Table_Num_Max) As sColor
        Dim GammaValue_R(m_Gamma_Table_Num_Max) As sColor


        gammaDelta = New sColor

        nOffset = 0
        nLength = m_Gamma_Table_Num_Max

        Dim nAdjustCnt As Integer = 0
        Dim Status As Boolean = False

        Try
            For I = 0 To m_Gamma_Table_Num_Max
                GammaValue_Adj(I).Red = 0
                GammaValue_Adj(I).Green = 0
                GammaValue_Adj(I).Blue = 0
            Next

            GammaGen.ERROR_RANGE_X = ERROR_RANGE_X
            GammaGen.ERROR_RANGE_Y = ERROR_RANGE_Y

            nAdjustCnt = 0
            clsComPortServ.PatternOut(ColorType.White, AdjustLevel)
            ' With AdjTimes 8 there are up to 9 readings. Readings I = 0 and 1 fall below 8 / 4 =
            ' 2 and correct y first, then x; from I = 2 on, x and y are corrected together.
            For I = 0 To AdjTimes
                CheckCalCancel()

                'Measure y value
                Venus.i1d3Measure()

                xDeltaX = Venus.i1d3.sx - xTarget
                yDeltaY = Venus.i1d3.sy - yTarget

                ' Formatting to four decimals and converting back rounds the deltas, so 0.00237
                ' becomes 0.0024. The log and the range test both use the rounded values.
                xDeltaX = Format(xDeltaX, "0.####")
                yDeltaY = Format(yDeltaY, "0.####")

                SetLog("-> [" & I & "] level " & AdjustLevel & " , Delta x = " & xDeltaX & ", Delta y = " & yDeltaY)

                ' Either axis at or beyond its range triggers an adjustment. With a range of
                ' 0.002, a measured x of 0.3147 against 0.3127 rounds to 0.002 and still adjusts,
                ' since the test uses >=.
                If Math.Abs(yDeltaY) >= GammaGen.ERROR_RANGE_Y Or Math.Abs(xDeltaX) >= GammaGen.ERROR_RANGE_X Then
                    'Error out of range, adjust gamma table
                    If nAdjustCnt = 0 Then               'Default value
                        'Get new GammaTable
                        nOffset = Math.Max((m_Gamma_Table_Num_Max / 2), (AdjustLevel * 4 - m_Gamma_Table_Num_Max / 2))
                        ' nOffset above is the level scaled by 4 onto the 1024-entry table, minus
                        ' half a block, but not below half a block; Integer assignment rounds
                        ' halves to even. Level 128 with 31 gives max(15.5, 496.5) = 496, so the
                        ' window covers 496 to 527. Level 2 gives max(15.5, -7.5) = 16.
                        If nOffset = 0 Then nLength = m_Gamma_Table_Num_Max / 2

                        ' The window is read from m_GammaTable only on the first adjustment; later
                        ' passes build on the edited copy. GetGammaTable may trim nLength ByRef
                        ' when the window would run past 1023: a start of 1008 with 31 leaves 15.
                        GetGammaTable(nOffset, nLength, GammaValue_Adj)

                        GetGammaTable(nOffset, nLength, GammaValue_R)

                    End If


                    'If called from production, use reference DeltaGamma from 7 gray level search
                    If I = 0 And (Not (RefDeltaGamma.Red = 0) Or Not (RefDeltaGamma.Blue = 0) Or Not (RefDeltaGamma.Green = 0)) Then
                        Delta = RefDeltaGamma
                        SetLog("=> Adjust Gamma by x and y, deltaGamma={" & Delta.Red & "," & Delta.Green & "," & Delta.Blue & "}")
                    ElseIf (I < (AdjTimes / 4)) Then
                        'When y within range, start adjusting x and y
                        If Math.Abs(yDeltaY) >= GammaGen.ERROR_RANGE_Y Then
                            If Venus.m_LUTBit_12 = 1 Then
                                Dim Qa_BitCount As Short = 12
                                GammaGen.GetYDeltaGammaValue(AdjustLevel, yDeltaY, Delta, Qa_BitCount)
                            Else
                                GammaGen.GetYDeltaGammaValue(AdjustLevel, yDeltaY, Delta)
                            End If

                            SetLog("Adjust Gamma by y, deltaGamma={" & Delta.Red & "," & Delta.Green & "," & Delta.Blue & "}")
                        Else
                            'First, fix x value
                            If Math.Abs(xDeltaX) >= GammaGen.ERROR_RANGE_X Then
                                If Venus.m_LUTBit_12 = 1 Then
                                    Dim Qa_BitCount As Short = 12
                                    GammaGen.GetXDeltaGammaValue(AdjustLevel, xDeltaX, Delta, Qa_BitCount)
                                Else
                                    GammaGen.GetXDeltaGammaValue(AdjustLevel, xDeltaX, Delta)
                                End If

                                SetLog("Adjust Gamma by x, deltaGamma={" & Delta.Red & "," & Delta.Green & "," & Delta.Blue & "}")
                            End If
                        End If
                    Else
                        If Math.Abs(yDeltaY) >= GammaGen.ERROR_RANGE_Y Or Math.Abs(xDeltaX) >= GammaGen.ERROR_RANGE_X Then
                            'Call subroutine calculate delta gamma
                            If Venus.m_LUTBit_12 = 1 Then
                                Dim Qa_BitCount As Short = 12
                                GammaGen.GetXYDeltaGammaValue(AdjustLevel, xDeltaX, yDeltaY, Delta, Qa_BitCount)
                            Else
                                GammaGen.GetXYDeltaGammaValue(AdjustLevel, xDeltaX, yDeltaY, Delta)
                            End If

                            SetLog("Adjust Gamma by x and y, deltaGamma={" & Delta.Red & "," & Delta.Green & "," & Delta.Blue & "}")
                        End If
                    End If


                    ' Deltas are added into the window copy, so corrections build up across
                    ' passes, while gammaDelta keeps the running total.
                    GammaGen.AdjustGammaTable(nOffset, nLength, GammaValue_Adj, Delta)

                    gammaDelta.Red = gammaDelta.Red + Delta.Red
                    gammaDelta.Green = gammaDelta.Green + Delta.Green
                    gammaDelta.Blue = gammaDelta.Blue + Delta.Blue

                    'Write new GammaTable to IC
                    clsComPortServ.SETGammaLUTFunction(GammaValue_Adj, nOffset, m_Gamma_CRC_Num_Max, m_Gamma_Table_Num_Max)

                    nAdjustCnt = nAdjustCnt + 1
                Else
                    ' The window is copied back only when at least one adjustment was made, so a
                    ' level already in range leaves m_GammaTable as it was.
                    If nAdjustCnt <> 0 Then
                        SetGammaTable(nOffset, nLength, GammaValue_Adj)
                    End If

                    ' If the loop runs out of readings, Status stays False, which Cal_AdjustLUT
                    ' turns into error 501.
                    Status = True
                    Exit For
                End If

            Next

            'final x,y 
            Venus.i1d3Measure()
            xDeltaX = Venus.i1d3.sx - xTarget
            yDeltaY = Venus.i1d3.sy - yTarget

            SetLog("Adjust Gamma Done    ")
        Catch ex As MyException
            SetLog("Adjust Gamma Fail !!")
            Throw
        Catch ex As Exception
            SetLog("Adjust Gamma Fail !!")
            Throw New MyException(MyException.Err_Class_t.Calibration, 599, ex.Message)
        End Try

        Return Status
    End Function

    ''' <summary>
    ''' Copies Length + 1 entries starting at Offset into GammaValue. It first cuts Length to 1023 -
    ''' Offset when the window would pass the last entry, and the caller sees the cut value.
    ''' </summary>
    Public Sub GetGammaTable(ByVal Offset As Integer, ByRef Length As Integer, ByRef GammaValue() As sColor)
        Dim I As Integer

        If Offset + Length > 1023 Then Length = 1023 - Offset

        For I = 0 To Length
            GammaValue(I).Red = m_GammaTable(0, I + Offset)
            GammaValue(I).Green = m_GammaTable(1, I + Offset)
            GammaValue(I).Blue = m_GammaTable(2, I + Offset)
        Next
    End Sub

    ''' <summary>
    ''' Reverse of GetGammaTable, with no bounds cut. Length must already fit, as it does after
    ''' GetGammaTable has trimmed it.
    ''' </summary>
    Public Sub SetGammaTable(ByVal Offset As Integer, ByRef Length As Integer, ByRef GammaValue() As sColor)
        Dim I As Integer

        For I = 0 To Length
            m_GammaTable(0, I + Offset) = GammaValue(I).Red
            m_GammaTable(1, I + Offset) = GammaValue(I).Green
            m_GammaTable(2, I + Offset) = GammaValue(I).Blue
        Next
    End Sub

    ''' <summary>
    ''' Appends three C-style array definitions (red, green, blue) to GammaTable, named from the
    ''' gamma in index 3 and the temperature in index 4. For gamma 2.2 at 6500, the first starts
    ''' with WORD ROM GAMMA_2.2_6500_RED_id[1024]={. In 10-bit mode each value is shifted right by
    ''' 4, undoing the scaling: 8207 &gt;&gt; 4 = 512. Each value must fit a UInt16.
    ''' </summary>
    Public Sub SaveAdjGammaTable(ByRef GammaTable As String, ByRef xyLvGT() As Single)
        Dim I As Integer


        GammaTable = GammaTable & "WORD ROM GAMMA_" & xyLvGT(3).ToString() & "_" & xyLvGT(4).ToString() & "_RED_id[1024]={"
        For I = 0 To 1023
            If Venus.m_LUTBit_12 = 1 Then        '12bit
                GammaTable = GammaTable & CType(m_GammaTable(0, I), UInt16).ToString & ","
            Else                                    '10bit
                GammaTable = GammaTable & (CType(m_GammaTable(0, I), UInt16) >> 4).ToString & ","
            End If
        Next
        GammaTable = GammaTable & "};" & vbNewLine
        GammaTable = GammaTable & "WORD ROM GAMMA_" & xyLvGT(3).ToString() & "_" & xyLvGT(4).ToString() & "_GREEN_id[1024]={"
        For I = 0 To 1023
            If Venus.m_LUTBit_12 = 1 Then
                GammaTable = GammaTable & CType(m_GammaTable(1, I), UInt16).ToString & ","
            Else
                GammaTable = GammaTable & (CType(m_GammaTable(1, I), UInt16) >> 4).ToString & ","
            End If
        Next
        GammaTable = GammaTable & "};" & vbNewLine
        GammaTable = GammaTable & "WORD ROM GAMMA_" & xyLvGT(3).ToString() & "_" & xyLvGT(4).ToString() & "_BLUE_id[1024]={"
        For I = 0 To 1023
            If Venus.m_LUTBit_12 = 1 Then
                GammaTable = GammaTable & CType(m_GammaTable(2, I), UInt16).ToString & ","
            Else
                GammaTable = GammaTable & (CType(m_GammaTable(2, I), UInt16) >> 4).ToString & ","
            End If
        Next
        GammaTable = GammaTable & "};" & vbNewLine
    End Sub

    ''' <summary>
    ''' Measures full white, red, green and blue with 200 ms settling, logs each xy to three
    ''' decimals, and stores the four results on the monitor item. A missing serial link is RS232
    ''' error 100, a closed sensor is i1d3 error 101, and other failures are Calibration error 529.
    ''' </summary>
    Public Sub CheckWRGB(ByVal ID As Integer)
        Dim J As Integer = 0
        Dim CalResult(3) As sxy

        Try

            '*check W  R  G  B
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_T_001"), True)
            If Venus.m_TVWall_items(ID).GetRS232Connect Then
                If Venus.i1d3.IsOpen Then

                    ' The internal pattern is switched on when USER_PATTERN_EN reads 1. After
                    ' measuring, it is switched off when the same setting reads 0.
                    If clsComPortServ.GETFunction(USER_PATTERN_EN) = 1 Then
                        clsComPortServ.SetInternalPattern(True)
                    End If

                    SetLog("======== WRGB Tracking ========")
                    clsComPortServ.Wait(1000)
                    For J = 0 To 3
                        clsComPortServ.PatternOut(J, 255)
                        clsComPortServ.Wait(200)
                        Venus.i1d3Measure()
                        CalResult(J).x = Venus.i1d3.sx                          'x
                        CalResult(J).y = Venus.i1d3.sy                          'y

                        Select Case J
                            Case 0
                                SetLog("W(x , y) = (" & String.Format("{0:#0.000}", CalResult(0).x) & " , " & String.Format("{0:#0.000}", CalResult(0).y) & ")")
                            Case 1
                                SetLog("R(x , y) = (" & String.Format("{0:#0.000}", CalResult(1).x) & " , " & String.Format("{0:#0.000}", CalResult(1).y) & ")")
                            Case 2
                                SetLog("G(x , y) = (" & String.Format("{0:#0.000}", CalResult(2).x) & " , " & String.Format("{0:#0.000}", CalResult(2).y) & ")")
                            Case 3
                                SetLog("B(x , y) = (" & String.Format("{0:#0.000}", CalResult(3).x) & " , " & String.Format("{0:#0.000}", CalResult(3).y) & ")")
                        End Select

                    Next J
                    SetLog("================================")

                    If clsComPortServ.GETFunction(USER_PATTERN_EN) = 0 Then
                        clsComPortServ.SetInternalPattern(False)
                    End If

                    Venus.m_TVWall_items(ID).SetCalResult(CalResult)
                    SetCalInfo(Venus.RM.GetString("IDS_CalMsg_T_002"), True)
                Else
                    Throw New MyException(MyException.Err_Class_t.i1d3, 101)
                End If
            Else
                Throw New MyException(MyException.Err_Class_t.RS232, 100)
            End If

        Catch ex As MyException
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_T_003"), True)
            Throw
        Catch ex As Exception
            SetCalInfo(Venus.RM.GetString("IDS_CalMsg_T_003"), True)
            Throw New MyException(MyException.Err_Class_t.Calibration, 529, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the target primaries by shrinking or growing the configured ones by m_ClippingRatio;
    ''' a ratio of 0 leaves m_TarRGB as it was. With 0.02, red (0.640, 0.330) becomes (0.6272,
    ''' 0.3366), and blue (0.150, 0.060) becomes (0.1545, 0.0672).
    ''' </summary>
    Private Sub SetTargetGamutRGB()

        If Not m_ClippingRatio = 0 Then
            '(m_TarRGB(0).x, m_TarRGB(0).y)=(R.x*(1 - Clippiing ratio), R.y*(1 + Clippiing ratio))
            m_TarRGB(0).x = m_GamutRGB(0).x * (1 - m_ClippingRatio)
            m_TarRGB(0).y = m_GamutRGB(0).y * (1 + m_ClippingRatio)

            '(m_TarRGB(1).x, m_TarRGB(1).y)=(G.x*(1 + Clippiing ratio), G.y*(1 - Clippiing ratio))
            m_TarRGB(1).x = m_GamutRGB(1).x * (1 + m_ClippingRatio)
            m_TarRGB(1).y = m_GamutRGB(1).y * (1 - m_ClippingRatio)

            '(m_TarRGB(2).x, m_TarRGB(2).y)=(B.x*(1.01 + Clippiing ratio), B.y*(1.1 + Clippiing ratio))
            m_TarRGB(2).x = m_GamutRGB(2).x * (1.01 + m_ClippingRatio)
            m_TarRGB(2).y = m_GamutRGB(2).y * (1.1 + m_ClippingRatio)

        End If

    End Sub

    ''' <summary>
    ''' Computes the minutes since CalibrationTimeStart from the hour and minute fields, and asks
    ''' the operator once 20 are reached. A start at 10:50 and a check at 11:12 give an hour
    ''' difference of -1, so 12 + (60 - 50) = 22 and the question appears. Within one hour, 10:05 to
    ''' 10:24 gives 19 and the run continues. Yes restarts the window and returns True; No returns
    ''' False.
    ''' </summary>
    Private Function CheckCalibrationTime() As Boolean
        Dim lHour As Integer = 0
        Dim lMinute As Integer = 0
        Dim lMinuteMax As Integer = 20
        Dim TimeOfNow As DateTime
        Dim nRet As Integer
        TimeOfNow = TimeOfDay
        Try
            lHour = Hour(CalibrationTimeStart) - Hour(TimeOfNow)
            If lHour <> 0 Then
                lMinute = Minute(TimeOfNow) + (60 - Minute(CalibrationTimeStart))
            Else
                lMinute = Minute(TimeOfNow) - Minute(CalibrationTimeStart)
            End If

            If lMinute >= lMinuteMax Then
                nRet = MsgBox("ID = " & Venus.GetCurrentMonitorID() & " , " & Venus.RM.GetString("IDS_GamutCalibrationTime_001"), MsgBoxStyle.YesNo)
                If nRet = MsgBoxResult.Yes Then
                    CalibrationTimeStart = TimeOfDay
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch ex As MyException
            MsgBox(ex.Err_Msg)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Adjusts the panel's 3x3 matrix so red, green and blue reach m_TarRGB while white stays at
    ''' its reference. It measures reference white through TargetRGB and reads the current matrix.
    ''' It then loops: correct each primary by stepping off-diagonal elements, rescale matrix
    ''' columns to bring white back, verify all four colours, scale so the largest row sum is 220,
    ''' and verify again. If the operator refuses at the time limit, SourceRGB is written and the
    ''' loop stops. A diagonal element above 255 jumps to GamutDone. Each normal exit saves to NVRAM
    ''' and returns to AdjustBL.
    ''' </summary>
    Private Sub Cal_AdjustGamut(ByRef eNextState As CalStateType)
        Dim SourceRGB(,) As UShort = {{256, 0, 0}, {0, 256, 0}, {0, 0, 256}, {0, 0, 0}}
        Dim TargetRGB(,) As UShort = {{120, 0, 0}, {0, 120, 0}, {0, 0, 120}, {0, 0, 0}}
        Dim DataArray(3, 2) As UShort       ' R, G, B Color data array. each color have 3 value.
        Dim preDataArray(2, 2) As UShort
        Dim nType As Integer = 0
        Dim sngStepX As Single = 1
        Dim sngStepY As Single = 1
        Dim dDeltaX As Single = 1
        Dim dDeltaY As Single = 1
        Dim BStatus(2) As GamutAdjStatus_t              'Judging data come true. 
        Dim sumDataArray(2) As Integer
        Dim sngRecoverRatio As Single = 1
        Dim sngRatioStep As Single = 0
        Dim nMaxRowSum As Integer = 256
        Dim sumColorArray(2) As Integer
        Dim bIsAdjust As Boolean = True
        Dim nCount As Integer = 0
        ' Each tolerance applies to both x and y.
        Dim sngPrimaryTolerance As Single = 0.007
        Dim sngWhiteTolerance As Single = 0.003
        Dim sngErrorAdjustMAX As Single
        Dim sngNewValue As Single
        Dim nStep As Integer
        Dim nAdjColor As Integer
        Dim xy_default As sxy
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim sngRow As Single
        Dim sngColumn As Single

        CalibrationTimeStart = TimeOfDay
        m_bFirstAdjGamut = True

        If Venus.m_SupportGamutAdj = 1 Then               '* 1:support 2:notsupport
            SetCalInfo("Gamut adjust : Begin", True)

            If m_bFirstAdjGamut Then
                SetTargetGamutRGB()
            End If

            '*to check  W is OK 
            If m_bFirstAdjGamut Then
                ' xy_default is white measured through TargetRGB. It is the reference for the
                ' white-restoring stage and for the final checks.
                clsComPortServ.PatternOut(ColorType.White, 255)
                clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, TargetRGB)
                clsComPortServ.Wait(200)
                Venus.i1d3Measure()
                xy_default.x = Venus.i1d3.sx
                xy_default.y = Venus.i1d3.sy

                m_bFirstAdjGamut = False
            End If

            ' Read the current 3x3 matrix of the module.
            clsComPortServ.GET3x3MatrixFunction(m_nCTSelect, DataArray)

            Do
                ' On refusal, SourceRGB is written back and the loop ends; CalibrationResult keeps
                ' the value it had.
                If CheckCalibrationTime() = False Then
                    clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, SourceRGB)
                    Exit Do
                End If
                nCount = nCount + 1

                If nCount > 15 Then
                    sngPrimaryTolerance = sngPrimaryTolerance + 1
                    nCount = 0
                End If

                If bIsAdjust = True Then
                    ' Adjust the R, G, B primaries to the target gamut.
                    For I = 1 To 3
                        nType = 0
                        sngStepX = 1.0
                        sngStepY = 1.0

                        ' The primary is shown and the current matrix written before the first
                        ' reading, and the pattern is sent again after that reading.
                        clsComPortServ.PatternOut(I, 255)
                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                        clsComPortServ.Wait(200)
                        Venus.i1d3Measure()

                        dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                        dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y

                        clsComPortServ.PatternOut(I, 255)

                        ' Red's x is steered through DataArray(2,0) and its y through
                        ' DataArray(1,0). Green uses (0,1) for x and (2,1) for y, and blue uses
                        ' (0,2) for x and (1,2) for y. Each step moves one element by nStep, which
                        ' is 1 on every path here.
                        While Math.Abs(dDeltaX) > sngPrimaryTolerance Or Math.Abs(dDeltaY) > sngPrimaryTolerance

                            nStep = 1
                            While Math.Abs(dDeltaX) > sngPrimaryTolerance

                                If I = 1 Then
                                    If dDeltaX >= 0 Then
                                        sngStepX = nStep
                                    Else
                                        sngStepX = 0 - nStep
                                    End If

                                    ' sngNewValue is Single, so a step below zero shows up here as
                                    ' -1 instead of overflowing the UShort element. The GoTo then
                                    ' skips the assignment and the element stays at 0.
                                    sngNewValue = DataArray(2, I - 1) + sngStepX

                                    If sngNewValue < 0 Then
                                        GoTo ApplyXStep
                                    Else
                                        DataArray(2, I - 1) = DataArray(2, I - 1) + sngStepX
                                    End If

                                ElseIf I = 2 Then
                                    If dDeltaX >= 0 Then
                                        sngStepX = 0 - nStep
                                    Else
                                        sngStepX = nStep
                                    End If

                                    sngNewValue = DataArray(0, I - 1) + sngStepX

                                    If sngNewValue < 0 Then
                                        GoTo ApplyXStep
                                    Else
                                        DataArray(0, I - 1) = DataArray(0, I - 1) + sngStepX
                                    End If

                                ElseIf I = 3 Then
                                    If dDeltaX >= 0 Then
                                        sngStepX = 0 - nStep
                                    Else
                                        sngStepX = nStep
                                    End If

                                    sngNewValue = DataArray(0, I - 1) + sngStepX

                                    If sngNewValue < 0 Then
                                        GoTo ApplyXStep
                                    Else
                                        DataArray(0, I - 1) = DataArray(0, I - 1) + sngStepX
                                    End If

                                End If
ApplyXStep:
                                clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                clsComPortServ.Wait(200)
                                Venus.i1d3Measure()

                                If dDeltaX * (Venus.i1d3.sx - m_TarRGB(I - 1).x) < 0 And nStep = 5 Then
                                    nStep = 1
                                End If

                                dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                                nType = nType + 1

                                If sngNewValue < 0 Then
                                    ' When the off-diagonal element is already 0, the primary's
                                    ' own diagonal element rises by 10 instead. So 245 becomes
                                    ' 255, and the next such step gives 265. Above 255 the matrix
                                    ' is copied to preDataArray and the adjustment ends at
                                    ' GamutDone.
                                    DataArray(I - 1, I - 1) = DataArray(I - 1, I - 1) + 10

                                    If DataArray(I - 1, I - 1) > 255 Then
                                        For sngRow = 0 To 2
                                            For sngColumn = 0 To 2
                                                preDataArray(sngRow, sngColumn) = DataArray(sngRow, sngColumn)
                                            Next sngColumn
                                        Next sngRow

                                        GoTo GamutDone
                                    End If

                                    ' Cleared so the next step of the loop does not repeat the
                                    ' diagonal raise.
                                    sngNewValue = 0
                                    clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                    clsComPortServ.Wait(200)
                                    Venus.i1d3Measure()
                                    dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                                End If

                            End While

                            dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                            nType = 0
                            ' y uses the same primary tolerance, now held in sngErrorAdjustMAX,
                            ' and restarts at unit steps.
                            sngErrorAdjustMAX = sngPrimaryTolerance
                            nStep = 1

                            While Math.Abs(dDeltaY) > sngErrorAdjustMAX

                                If I = 1 Then
                                    If dDeltaY >= 0 Then
                                        sngStepY = 0 - nStep
                                    Else
                                        sngStepY = nStep
                                    End If

                                    sngNewValue = DataArray(1, I - 1) + sngStepY

                                    If sngNewValue < 0 Then
                                        GoTo ApplyYStep
                                    Else
                                        DataArray(1, I - 1) = DataArray(1, I - 1) + sngStepY
                                    End If

                                ElseIf I = 2 Then

                                    If dDeltaY >= 0 Then
                                        sngStepY = nStep
                                    Else
                                        sngStepY = 0 - nStep
                                    End If

                                    sngNewValue = DataArray(2, I - 1) + sngStepY

                                    If sngNewValue < 0 Then
                                        GoTo ApplyYStep
                                    Else
                                        DataArray(2, I - 1) = DataArray(2, I - 1) + sngStepY
                                    End If

                                ElseIf I = 3 Then

                                    If dDeltaY >= 0 Then
                                        sngStepY = 0 - nStep
                                    Else
                                        sngStepY = nStep
                                    End If

                                    sngNewValue = DataArray(1, I - 1) + sngStepY

                                    If sngNewValue < 0 Then
                                        GoTo ApplyYStep
                                    Else
                                        DataArray(1, I - 1) = DataArray(1, I - 1) + sngStepY
                                    End If

                                End If
ApplyYStep:
                                clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                clsComPortServ.Wait(200)
                                Venus.i1d3Measure()

                                dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                                nType = nType + 1

                                If sngNewValue < 0 Then
                                    DataArray(I - 1, I - 1) = DataArray(I - 1, I - 1) + 10

                                    If DataArray(I - 1, I - 1) > 255 Then
                                        For sngRow = 0 To 2
                                            For sngColumn = 0 To 2
                                                preDataArray(sngRow, sngColumn) = DataArray(sngRow, sngColumn)
                                            Next sngColumn
                                        Next sngRow

                                        GoTo GamutDone
                                    End If

                                    sngNewValue = 0
                                    clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                    clsComPortServ.Wait(200)
                                    Venus.i1d3Measure()
                                    dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                                End If
                            End While

                            ' Both deltas are refreshed from the last reading. The outer loop
                            ' repeats the primary when fixing y has pushed x out of range again.
                            dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                            dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                            nType = 0
                        End While
                    Next I

                    sumDataArray(0) = 0
                    sumDataArray(1) = 0
                    sumDataArray(2) = 0

                    For I = 0 To 2
                        For J = 0 To 2
                            sumDataArray(I) = sumDataArray(I) + DataArray(I, J)
                        Next J

                        'if sum of color > 256, stop summing
                        If sumDataArray(I) > 256 Then
                            Exit For
                        End If
                    Next I
                    'set sum of  color reset zero.
                    sumDataArray(0) = 0
                    sumDataArray(1) = 0
                    sumDataArray(2) = 0

                    ' Snapshot of the primary-adjusted matrix. White restoring scales its columns
                    ' from this copy, not from the changing DataArray.
                    For I = 0 To 2
                        For J = 0 To 2
                            preDataArray(I, J) = DataArray(I, J)
                        Next J
                    Next I

                    ' Restore the white point.
                    clsComPortServ.PatternOut(ColorType.White, 255)
                    clsComPortServ.Wait(200)
                    Venus.i1d3Measure()
                    dDeltaX = Venus.i1d3.sx - xy_default.x
                    dDeltaY = Venus.i1d3.sy - xy_default.y

                    clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)

                    ' White is restored by scaling whole columns. The third column follows white
                    ' y, the first follows white x, and the second follows y again. Each is tuned
                    ' first to 0.01 with ratio steps of 0.02, then to 0.003 with steps of 0.01.
                    ' The third column's ratio rises when y is high, the first's falls when x is
                    ' high, and the second's falls when y is high.
                    While Math.Abs(dDeltaX) > sngWhiteTolerance Or Math.Abs(dDeltaY) > sngWhiteTolerance

                        For I = 1 To 3
                            nType = 0

                            If I = 1 Then
                                nAdjColor = 3
                            ElseIf I = 2 Then
                                nAdjColor = 1
                            ElseIf I = 3 Then
                                nAdjColor = 2
                            End If

                            For J = 0 To 1
                                If J = 0 Then
                                    sngErrorAdjustMAX = 0.01
                                    sngRatioStep = 0.02
                                Else
                                    sngErrorAdjustMAX = 0.003
                                    sngRatioStep = 0.01
                                End If

                                ' sngRecoverRatio is one value shared by all three columns and both
                                ' passes. It is never reset, so a column starts from the ratio the
                                ' previous one ended with. Example: a snapshot of 120 at ratio
                                ' 1.02 gives 122.4, stored as 122 in the UShort element.
                                If nAdjColor = 3 Then
                                    While Math.Abs(dDeltaY) >= sngErrorAdjustMAX

                                        If dDeltaY >= 0 Then
                                            sngRecoverRatio = sngRecoverRatio + sngRatioStep
                                        Else
                                            sngRecoverRatio = sngRecoverRatio - sngRatioStep
                                        End If

                                        For K = 0 To 2
                                            DataArray(K, nAdjColor - 1) = preDataArray(K, nAdjColor - 1) * sngRecoverRatio
                                        Next K

                                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                        clsComPortServ.Wait(200)
                                        Venus.i1d3Measure()
                                        dDeltaY = Venus.i1d3.sy - xy_default.y
                                        nType = nType + 1
                                    End While
                                ElseIf nAdjColor = 1 Then
                                    While Math.Abs(dDeltaX) >= sngErrorAdjustMAX

                                        If dDeltaX >= 0 Then
                                            sngRecoverRatio = sngRecoverRatio - sngRatioStep
                                        Else
                                            sngRecoverRatio = sngRecoverRatio + sngRatioStep
                                        End If

                                        For K = 0 To 2
                                            DataArray(K, nAdjColor - 1) = preDataArray(K, nAdjColor - 1) * sngRecoverRatio
                                        Next K

                                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                        clsComPortServ.Wait(200)
                                        Venus.i1d3Measure()
                                        dDeltaX = Venus.i1d3.sx - xy_default.x
                                        nType = nType + 1
                                    End While
                                ElseIf nAdjColor = 2 Then
                                    While Math.Abs(dDeltaY) >= sngErrorAdjustMAX

                                        If dDeltaY >= 0 Then
                                            sngRecoverRatio = sngRecoverRatio - sngRatioStep
                                        Else
                                            sngRecoverRatio = sngRecoverRatio + sngRatioStep
                                        End If

                                        For K = 0 To 2
                                            DataArray(K, nAdjColor - 1) = preDataArray(K, nAdjColor - 1) * sngRecoverRatio
                                        Next K

                                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                                        clsComPortServ.Wait(200)
                                        Venus.i1d3Measure()
                                        dDeltaY = Venus.i1d3.sy - xy_default.y
                                        nType = nType + 1
                                    End While
                                End If
                            Next J

                            ' Deltas are recomputed from the sensor's last reading for the outer
                            ' while test.
                            dDeltaX = Venus.i1d3.sx - xy_default.x
                            dDeltaY = Venus.i1d3.sy - xy_default.y

                        Next I

                    End While

                    ' Verification: white must be within 0.003 of the reference, and each primary
                    ' within the primary tolerance of its target on both axes.
                    CalibrationResult = True

                    For I = 0 To 3
                        clsComPortServ.PatternOut(I, 255)
                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                        clsComPortServ.Wait(200)
                        Venus.i1d3Measure()
                        If I <> 0 Then
                            dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                            dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                        Else
                            dDeltaX = Venus.i1d3.sx - xy_default.x
                            dDeltaY = Venus.i1d3.sy - xy_default.y
                        End If

                        If I = 0 Then
                            If Math.Abs(dDeltaX) > sngWhiteTolerance Or Math.Abs(dDeltaY) > sngWhiteTolerance Then
                                CalibrationResult = False
                            End If
                        Else
                            If Math.Abs(dDeltaX) > sngPrimaryTolerance Or Math.Abs(dDeltaY) > sngPrimaryTolerance Then
                                CalibrationResult = False
                            End If
                        End If
                    Next I

                    ' Scales the matrix so its largest row sum becomes 220, keeping the ratios
                    ' between elements. Row sums of 250, 230 and 240 give a factor of 0.88, so an
                    ' element of 200 becomes 176. The check is then repeated on the scaled matrix,
                    ' and a failure sends the Do loop round again from the scaled matrix.
                    If CalibrationResult = True Then
                        sumColorArray(0) = 0
                        sumColorArray(1) = 0
                        sumColorArray(2) = 0
                        For I = 0 To 2
                            For J = 0 To 2
                                sumColorArray(I) = sumColorArray(I) + DataArray(I, J)
                            Next J
                        Next I

                        nMaxRowSum = 0
                        For I = 0 To 2
                            If sumColorArray(I) > nMaxRowSum Then
                                nMaxRowSum = sumColorArray(I)
                            End If
                        Next I

                        For I = 0 To 2
                            For J = 0 To 2
                                ' 220 / nMaxRowSum is a Double, and the product is rounded when
                                ' stored in the UShort element.
                                DataArray(I, J) = DataArray(I, J) * (220 / nMaxRowSum)
                            Next J
                        Next I

                        clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)

                        For I = 0 To 3
                            clsComPortServ.PatternOut(I, 255)
                            clsComPortServ.SET3x3MatrixFunction(m_nCTSelect, DataArray)
                            clsComPortServ.Wait(200)
                            Venus.i1d3Measure()
                            If I <> 0 Then
                                dDeltaX = Venus.i1d3.sx - m_TarRGB(I - 1).x
                                dDeltaY = Venus.i1d3.sy - m_TarRGB(I - 1).y
                            Else
                                dDeltaX = Venus.i1d3.sx - xy_default.x
                                dDeltaY = Venus.i1d3.sy - xy_default.y
                            End If

                            If I = 0 Then
                                If Math.Abs(dDeltaX) > sngWhiteTolerance Or Math.Abs(dDeltaY) > sngWhiteTolerance Then
                                    CalibrationResult = False
                                End If
                            Else
                                If Math.Abs(dDeltaX) > sngPrimaryTolerance Or Math.Abs(dDeltaY) > sngPrimaryTolerance Then
                                    CalibrationResult = False
                                End If
                            End If
                        Next I
                    End If
                Else
                    BStatus(0) = GamutAdjStatus_t.xy_Fail
                    Exit Do
                End If

            Loop While CalibrationResult = False
' Reached by the diagonal overflow jump as well as by leaving the loop normally.
GamutDone:

            'Save to NVRAM
            If SaveGammaToNVRAM(m_Err_Msg) = False Then
                Throw New MyException(MyException.Err_Class_t.Calibration, 510)
            End If

            ' With CalibrationResult True, Cal_AdjustBL finishes this monitor; with False, it
            ' sends the monitor back through AdjustLUT.
            eNextState = CalStateType.AdjustBL

        Else
            ' A panel without gamut adjustment keeps its gamut; AdjustBL finishes the monitor.
            CalibrationResult = True
            eNextState = CalStateType.AdjustBL
        End If

    End Sub

#End Region

End Class
