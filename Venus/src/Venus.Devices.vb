' Connects the monitors of a screen wall over a serial port, opens and closes the i1d3 meter, and
' backs up, restores or resets each monitor's calibration. Two monitor IDs are shared by every
' method here: m_CurrnetMonitorID is the monitor the status panel shows, while m_CmdMonitorID can
' move away from it, as it does while DoConnection walks all monitors. Menu handlers set
' m_UIWait_Status, open a new modal WaitingScreen and read its bResult once it closes. A backup is
' a two-step job: SetBackup reads the monitor into m_cBackupData, and DoBackup writes that text
' under Output. A restore is also two steps: SetRestore loads a backup file into the same fields,
' and DoRestore sends them to the monitor. Settings come from Resource\Venus.ini through
' GetIniInfo, and UI_Change_Language re-labels every menu item and caption from the chosen
' resource set.
Imports System.Threading
Imports System.IO
Imports System.Drawing.Drawing2D
Imports ColorCalibration.ColorCalibration

Partial Public Class Venus
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------------
    '[UI]set monitor connection
    '---------------------------------------------------------------------------------------------
    Public Sub SetConnection(ByVal bIsConnectAll As Boolean)
        ' m_UIWait_Status is set before the modal wait screen opens and goes back to None once
        ' ShowDialog returns normally. The connect-all flag is stored in a field so it is still
        ' there while the dialog runs.
        Try
            m_UIWait_Status = WaitStatus_t.Connect
            'determine is ConnectALL
            m_bIsConnectAll = bIsConnectAll

            'clear "No Response" dialog
            'refresh 
            clsWaitScreen.Close()
            ' The old wait screen is closed and a new instance is made, so every job gets its own
            ' fresh form.
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            m_UIWait_Status = WaitStatus_t.None
        Catch ex As MyException
            ' Either failure marks the shown monitor as disconnected before the message appears,
            ' so the status panel and the Advance buttons see it as offline.
            m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            ' CStr(199) is joined straight onto "RS232", so the box reads "[RS232199] " followed
            ' by the exception text.
            MsgBox("[RS232" & CStr(199) & "] " + ex.Message)
        End Try
    End Sub


    '---------------------------------------------------------------------------------------------
    '[Normal]
    '---------------------------------------------------------------------------------------------
    Public Function DoConnection(ByVal bIsConnectAll As Boolean)
        ' Returns an untyped value. It is set to False here and to True at the end of both
        ' branches, so any call that gets past the port setup without an exception returns True,
        ' whether or not a monitor answered.
        Dim nMonitorIndex As Integer = 0
        Dim nRet As Integer = 255
        DoConnection = False

        Dim cModelName As String = ""

        ' A SerialPort cannot change PortName while it is open, so the port is closed first and
        ' then pointed at the port named in the INI file.
        ComPort01.Close()                       'clear port setting
        ComPort01.PortName = m_cComPort

        ' The port is handed to the calibration object in user-mode source. Every GETFunction call
        ' below goes through that object's clsComPortServ.
        m_clsColorCalibration.SetComPortServ(cls_ColorCalibration.SourceSelType.ST_UserMode, ComPort01)

        Dim nTargetLv As Integer = 0
        '------------------------------------------------------------
        '   Connnect All(default)
        '------------------------------------------------------------
        If bIsConnectAll = True Then
            'try to connect all monitor

            For nMonitorIndex = 1 To m_nTVWallTotal
                ' Monitor IDs run from 1, and m_TVWall_items is indexed by ID, so the list must
                ' hold more than m_nTVWallTotal entries. Only m_CmdMonitorID moves here;
                ' m_CurrnetMonitorID is left untouched.
                m_CmdMonitorID = nMonitorIndex
                ' The model-name query doubles as the connection test. A return of 255 marks the
                ' monitor as not responding, and any other value counts as connected.
                nRet = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_CUSTOMER_MODEL_NAME, cModelName)
                If nRet = 255 Then
                    'No Response
                    m_TVWall_items(nMonitorIndex).SetRS232Connect(False)
                Else                            'OK
                    m_TVWall_items(nMonitorIndex).SetRS232Connect(True)
                    m_TVWall_items(nMonitorIndex).SetModel_Name(cModelName)

                    nTargetLv = 0
                    ' The target luminance is read only from monitors that answered the model
                    ' query, so a silent monitor keeps whatever target it already had.
                    nTargetLv = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_TARGET_LUMINANCE)
                    m_TVWall_items(nMonitorIndex).SetTargetLv(nTargetLv)
                End If
            Next nMonitorIndex
            ' After the loop, m_CmdMonitorID is left on the last monitor. Calling SetMonitorID
            ' with the current ID puts it back and refreshes the status labels for the shown
            ' monitor.
            SetMonitorID(GetCurrentMonitorID()) 'backto current monitor

            DoConnection = True

            '------------------------------------------------------------
            '   Only Current .
            '------------------------------------------------------------
        Else
            ' In this branch m_CmdMonitorID is not touched, so the query goes to whichever ID it
            ' already holds.
            nRet = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_CUSTOMER_MODEL_NAME, cModelName)
            If nRet = 255 Then
                'No Response
                m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            Else                                'OK
                m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(True)
                m_TVWall_items(GetCurrentMonitorID()).SetModel_Name(cModelName)

                nTargetLv = 0
                nTargetLv = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_TARGET_LUMINANCE)
                m_TVWall_items(GetCurrentMonitorID()).SetTargetLv(nTargetLv)
            End If
            DoConnection = True
        End If


        '------------------------------------------------------------
        '   set monitor status
        '------------------------------------------------------------
        If m_bIsProjectOpen Then                    'only execute while a project is opening.
            ' The Test Pattern and Manual Adjust buttons follow the shown monitor's link state.
            ' The COM port label is updated only when that monitor is connected.
            If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then
                Label_fakeButton_TestPattern.Enabled = False
                Label_fakeButton_ManualAdjust.Enabled = False
            Else
                Label_fakeButton_TestPattern.Enabled = True
                Label_fakeButton_ManualAdjust.Enabled = True
                States_ComPort_v_Lab.Text = m_cComPort
            End If
        End If
    End Function

    ''' <summary>
    ''' The menu item's text always names the next action: after a successful Open it offers Close
    ''' and is checked, and after a successful Close the reverse. When Open or Close returns False,
    ''' nothing changes and no message appears.
    ''' </summary>
    Private Sub Seti1d3(ByVal SetOpen As Boolean)
        Try
            If SetOpen Then
                If i1d3.Open() = True Then
                    OpenI1D3_MenuItem_lay3.Text = RM.GetString("IDS_Close_i1D3")
                    States_MeterStatus_v_Lab.Text = RM.GetString("IDS_Open")
                    OpenI1D3_MenuItem_lay3.Checked = True
                    MsgBox(RM.GetString("IDS_i1D3_Opened"))
                End If

            Else
                If i1d3.Close() = True Then
                    OpenI1D3_MenuItem_lay3.Text = RM.GetString("IDS_Open_i1D3")
                    States_MeterStatus_v_Lab.Text = RM.GetString("IDS_Close")
                    OpenI1D3_MenuItem_lay3.Checked = False
                    MsgBox(RM.GetString("IDS_i1D3_Closeed"))
                End If
            End If

        Catch ex As MyException
            ' MyException is rethrown unchanged. Other exceptions are not caught here either, so
            ' every failure reaches the caller, which decides what message to show.
            Throw
        End Try

    End Sub



    Private Sub OpenI1D3_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenI1D3_MenuItem_lay3.Click
        Try
            ' Toggles the meter. The choice is taken from IsOpen, not from the menu item's check
            ' mark.
            If i1d3.IsOpen = False Then                 'Check i1d3 Status
                Seti1d3(True)
            Else
                Seti1d3(False)
            End If

        Catch ex As FileNotFoundException
            ' A missing file while opening the meter is turned into an i1d3 MyException only to
            ' get its Err_Msg text. It is thrown and caught at once, so it never leaves this
            ' handler.
            Try
                Throw New MyException(MyException.Err_Class_t.i1d3, 200)
            Catch exi1d3 As MyException
                MsgBox(exi1d3.Err_Msg)
            End Try
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As System.Exception
            MsgBox("[" & "i1d3 - " + CStr(299) & "] " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' cBackupName is passed to DoBackup, which builds its own file name and never assigns this
    ''' variable.
    ''' </summary>
    Private Sub Backup_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Backup_MenuItem_lay2.Click
        Dim cBackupName As String = ""
        Dim cResult As String = ""
        Try
            m_UIWait_Status = WaitStatus_t.Backup
            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            ' DoBackup runs only when the wait screen reports success. It writes m_cBackupData
            ' exactly as it stands, and that text is filled by SetBackup. When bResult is False,
            ' no message is shown.
            If clsWaitScreen.bResult = True Then
                If DoBackup(cBackupName) = True Then
                    MsgBox(RM.GetString("IDS_PopMsg_002")) 'Backup Successful!
                Else
                    MsgBox(RM.GetString("IDS_PopMsg_003")) 'Backup Fail !
                End If
            End If


            m_UIWait_Status = WaitStatus_t.None

        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[" & "T" + CStr(199) & "] " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the command ID to index every time. Any value other than 99 also makes index the shown
    ''' monitor and refreshes the status panel; with 99, only the command ID changes.
    ''' </summary>
    Public Sub SetMonitorID(ByRef index As Integer)
        m_CmdMonitorID = index
        If 99 <> index Then
            m_CurrnetMonitorID = index
            ' Before a project is loaded the list is empty. Indexing it would throw, so the ID is
            ' stored and the labels are left as they are.
            If m_TVWall_items.Count() = 0 Then                  'prevent project_open_click
                Return
            End If

            'update project status
            Select Case m_TVWall_items(index).GetCalStatus()
                Case ProjectStatus_t.NotCal
                    States_PrjStatus_v_Lab.Text = RM.GetString("IDS_Not_Calibration")
                Case ProjectStatus_t.CalSuccess
                    States_PrjStatus_v_Lab.Text = RM.GetString("IDS_Calibrated")
                Case ProjectStatus_t.Fail
                    States_PrjStatus_v_Lab.Text = RM.GetString("IDS_Fail")
                Case Else
                    ' A calibration status outside the three known values throws a plain
                    ' Exception. Callers therefore see an error rather than a stale label.
                    Throw New System.Exception()
            End Select

            'update connection status
            States_ContStatus_v_Lab.Text = m_TVWall_items(index).GetRS232ConnectString()
            States_Model_v_Lab.Text = m_TVWall_items(index).GetModel_Name()
        End If
    End Sub

    ''' <summary>
    ''' This is the monitor shown in the status panel. GetCmdMonitorID can differ from it, for
    ''' example after SetMonitorID(99) or during the DoConnection loop.
    ''' </summary>
    Public Function GetCurrentMonitorID() As Integer
        GetCurrentMonitorID = m_CurrnetMonitorID
    End Function

    Public Function GetCmdMonitorID() As Integer
        GetCmdMonitorID = m_CmdMonitorID
    End Function

    ''' <summary>
    ''' Does nothing when the shown monitor is not connected. Otherwise the source status decides
    ''' the result: 0 gives NoSource, 1 leads to a pattern-enable query, and any other reply throws
    ''' RS232 102.
    ''' </summary>
    Public Sub CheckSourceStatus()
        Dim nRet As Integer = 0

        If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
            nRet = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_SOURCE_STATUS)
            ' There is a 400 pause after the source query and before any further command is sent.
            m_clsColorCalibration.clsComPortServ.Wait(400)
            If nRet = 0 Then
                m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.NoSource)
            ElseIf nRet = 1 Then
                ' With a source present, a pattern-enable reply of 0 is stored as Internal and any
                ' other reply as External.
                If m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_PATTERN_EN) = 0 Then
                    m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.Internal)
                Else
                    m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.External)
                End If
            Else
                Throw New MyException(MyException.Err_Class_t.RS232, 102)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the serial link, the meter, or both, and gives the operator a chance to fix each one.
    ''' It throws a MyException when the device is still unavailable. Any other exception is wrapped
    ''' as Others 999 with its message.
    ''' </summary>
    Public Sub CheckDeviceStatus(ByVal CheckItem As CheckDevice_t)
        Dim nFirstItem As Integer = 0
        Dim bIsConnectAll As Boolean = False
        '--------------------------------------------
        '   decide from which index to check
        '--------------------------------------------
        If CheckItem <> CheckDevice_t.All Then
            nFirstItem = CheckItem              'only check one item
        End If

        Try
            Dim i As Integer
            ' CheckDevice_t.All must stay the highest value. With All the loop runs from 0, so
            ' comPort [0] is always checked before Meter [1]. With a single item, nFirstItem equals
            ' CheckItem and only that case runs.
            For i = nFirstItem To CheckItem 'firstindex to lastindex

                Select Case i
                    ' All is only the loop's upper bound, so it has no work of its own.
                    Case CheckDevice_t.All
                    Case CheckDevice_t.RS232                                    '[0] comPort
                        ' The connection dialog opens when the shown monitor is offline or
                        ' m_bIsReSend is set. bIsConnectAll stays False, so the dialog is always
                        ' created with False here.
                        If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Or m_bIsReSend = True Then
                            Dim form As Connection_Frm = New Connection_Frm(bIsConnectAll)
                            form.IsAccessible = True
                            form.ShowDialog()
                            ' A form shown with ShowDialog is not disposed when it closes, so it
                            ' is disposed by hand once it returns.
                            form.Dispose()
                        End If

                        ' The link state is read again after the dialog, because the dialog may
                        ' have connected the monitor. If it is still offline, RS232 100 is thrown.
                        If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then     'Still False(NoResponse)
                            Throw New MyException(MyException.Err_Class_t.RS232, 100)
                        End If
                    Case CheckDevice_t.i1D3                                     '[1] i1d3
                        If i1d3.IsOpen = False Then
                            MsgBox(RM.GetString("IDS_i1D3_Retry"))
                            ' The operator is told before the retry. A fresh cls_i1d3 replaces the
                            ' old object, and Seti1d3 tries to open it. On success Seti1d3 shows
                            ' its own "opened" message.
                            i1d3 = New cls_i1d3()
                            Seti1d3(True)
                            If i1d3.IsOpen = False Then
                                ' When the second attempt also fails, Seti1d3(False) runs before
                                ' i1d3 101 is thrown.
                                Seti1d3(False)
                                Throw New MyException(MyException.Err_Class_t.i1d3, 101)
                            End If
                        End If
                End Select
            Next i
        Catch ex As MyException
            Throw
        Catch ex As Exception
            Throw New MyException(MyException.Err_Class_t.Others, 999, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the backup handler. Here the wait screen's bResult alone picks
    ''' between the success and failure messages, and nothing runs after the dialog.
    ''' </summary>
    Private Sub Restore_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Restore_MenuItem_lay2.Click
        Try
            m_UIWait_Status = WaitStatus_t.Restore

            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            If clsWaitScreen.bResult = True Then
                MsgBox(RM.GetString("IDS_PopMsg_004"))
            Else
                MsgBox(RM.GetString("IDS_PopMsg_005")) 'unable to restore
            End If

            m_UIWait_Status = WaitStatus_t.None

        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[" & "T" + CStr(299) & "] " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The outcome of restoring the unity matrix comes only from the wait screen's bResult. This
    ''' handler sends nothing to the monitor itself.
    ''' </summary>
    Private Sub OriginalGamut_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OriginalGamut_MenuItem_lay2.Click
        Try
            m_UIWait_Status = WaitStatus_t.OriginalGamut

            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            If clsWaitScreen.bResult = True Then
                MsgBox(RM.GetString("IDS_PopMsg_008"))
            Else
                MsgBox(RM.GetString("IDS_PopMsg_009")) 'unable to Get Original Gamut
            End If

            m_UIWait_Status = WaitStatus_t.None

        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[" & "T" + CStr(299) & "] " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the shown monitor's calibration and turns it into m_cBackupData, using the INI layout
    ''' that SetRestore reads back. Returns True or throws: Tool 100 when the monitor is offline,
    ''' Tool 102 outside user-mode source, Tool 101 when the gamma read fails. Other exceptions
    ''' become Tool 199.
    ''' </summary>
    Public Function SetBackup()
        Dim cLineData As String = ""

        Dim bIsWrite As Boolean = False
        Dim bResult As Boolean = False
        Try

            ' The array holds four points, 0 to 3, for white, red, green and blue. It is replaced
            ' by GetCalResult below.
            Dim sCalResult(3) As sxy

            If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
                If m_clsColorCalibration.m_CurrentSource = cls_ColorCalibration.SourceSelType.ST_UserMode Then      'check current source type. 
                    '-------------------------------------------
                    ' Set CT to User Mode 
                    '-------------------------------------------
                    m_clsColorCalibration.SetColorParameter()       'CT index and matrix slot of the project's CT, as DoRestore uses
                    ' The CT must be selected and given 200 of settling before the gamma table is
                    ' read, so the table comes from the project's CT.
                    m_clsColorCalibration.clsComPortServ.SETFunction(CUInt(m_clsColorCalibration.m_eCTIdx), cls_ColorCalibration.USER_CT_SELECT)
                    m_clsColorCalibration.clsComPortServ.Wait(200)

                    '-------------------------------------------
                    ' Set Gamma Table
                    '-------------------------------------------
                    m_GammaTable = New String(2) {"", "", ""}      'reading appends to the lines
                    ' bIsWrite stays False for both gamma and PWM, which are the same calls
                    ' DoRestore makes with True.
                    If m_clsColorCalibration.SetGammaTable(bIsWrite, cLineData) = False Then    'Set Gamma Table (0~4096,0~4096,0~4096) 
                        Throw New MyException(MyException.Err_Class_t.Tool, 101)
                    End If
                Else
                    Throw New MyException(MyException.Err_Class_t.Tool, 102)
                End If

                m_clsColorCalibration.SetPWMValue(bIsWrite, cLineData)          'Set PWM Value


                MAValue_Update(True, 0)                'Set RGB Gain & Offset  

                sCalResult = m_TVWall_items(m_CurrnetMonitorID).GetCalResult()     'Set Result


                '-------------------------------------------
                ' Set Backup String
                '-------------------------------------------
                'Basic
                m_cBackupData = "[Basic]" + vbCrLf
                ' SetRestore reads back Target CT and the Calibration, matrix, Gain, Offset and
                ' Picture sections. Monitor ID, Project Name, Project Status and Result are
                ' written for the reader of the file only.
                m_cBackupData = m_cBackupData + "Monitor ID = " + m_CurrnetMonitorID.ToString() + vbCrLf
                m_cBackupData = m_cBackupData + "Project Name = " + m_cProjectName + vbCrLf
                m_cBackupData = m_cBackupData + "Project Status = " + m_TVWall_items(m_CurrnetMonitorID).GetCalStatusStr() + vbCrLf
                m_cBackupData = m_cBackupData + "Target CT = " + m_nTargetCT.ToString() + vbCrLf

                'LUT
                m_cBackupData = m_cBackupData & "[Calibration]" + vbCrLf
                ' Each gamma line is written as built by SetGammaTable. SetRestore rejects a line
                ' that splits into no more than GAMMA_TABLE_MAX_LENGTH comma-separated pieces.
                m_cBackupData = m_cBackupData + "LUT R = " + m_GammaTable(0) + vbCrLf
                m_cBackupData = m_cBackupData + "LUT G = " + m_GammaTable(1) + vbCrLf
                m_cBackupData = m_cBackupData + "LUT B = " + m_GammaTable(2) + vbCrLf
                m_cBackupData = m_cBackupData + "PWM Value = " + CStr(m_PWMValue) + vbCrLf

                'matrix 3x3
                m_cBackupData = m_cBackupData & "[3x3 Matrix Gain]" + vbCrLf
                ' Gains are written row by row as "Gain [row,col]". SetRestore reads back these
                ' exact keys with the same nested loop.
                m_cBackupData = m_cBackupData + "Gain [0,0] = " + CStr(CType(m_3x3Matrix(0, 0), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [0,1] = " + CStr(CType(m_3x3Matrix(0, 1), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [0,2] = " + CStr(CType(m_3x3Matrix(0, 2), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [1,0] = " + CStr(CType(m_3x3Matrix(1, 0), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [1,1] = " + CStr(CType(m_3x3Matrix(1, 1), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [1,2] = " + CStr(CType(m_3x3Matrix(1, 2), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [2,0] = " + CStr(CType(m_3x3Matrix(2, 0), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [2,1] = " + CStr(CType(m_3x3Matrix(2, 1), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Gain [2,2] = " + CStr(CType(m_3x3Matrix(2, 2), UInteger)) + vbCrLf

                'offset 3x3
                m_cBackupData = m_cBackupData & "[3x3 Matrix Offset]" + vbCrLf
                ' The offsets live in row 3 of m_3x3Matrix, which Venus_Load sizes as (3, 2),
                ' giving four rows of three columns.
                m_cBackupData = m_cBackupData + "Offset [0] = " + CStr(CType(m_3x3Matrix(3, 0), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Offset [1] = " + CStr(CType(m_3x3Matrix(3, 1), UInteger)) + vbCrLf
                m_cBackupData = m_cBackupData + "Offset [2] = " + CStr(CType(m_3x3Matrix(3, 2), UInteger)) + vbCrLf

                'gain
                m_cBackupData = m_cBackupData & "[Gain]" + vbCrLf
                m_cBackupData = m_cBackupData + "R = " + CStr(m_R_Gain) + vbCrLf
                m_cBackupData = m_cBackupData + "G = " + CStr(m_G_Gain) + vbCrLf
                m_cBackupData = m_cBackupData + "B = " + CStr(m_B_Gain) + vbCrLf
                'offset
                m_cBackupData = m_cBackupData & "[Offset]" + vbCrLf
                m_cBackupData = m_cBackupData + "R = " + CStr(m_R_Offset) + vbCrLf
                m_cBackupData = m_cBackupData + "G = " + CStr(m_G_Offset) + vbCrLf
                m_cBackupData = m_cBackupData + "B = " + CStr(m_B_Offset) + vbCrLf

                'picture & result
                m_cBackupData = m_cBackupData & "[Picture]" + vbCrLf
                m_cBackupData = m_cBackupData + "Brightness = " + CStr(m_Brightness) + vbCrLf
                m_cBackupData = m_cBackupData + "Contrast = " + CStr(m_Contrast) + vbCrLf
                m_cBackupData = m_cBackupData & "[Result]" + vbCrLf
                ' CStr of a Single follows the current culture, so the decimal separator in these
                ' lines depends on the machine's settings.
                m_cBackupData = m_cBackupData + "Wx = " + CStr(sCalResult(0).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Wy = " + CStr(sCalResult(0).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Rx = " + CStr(sCalResult(1).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Ry = " + CStr(sCalResult(1).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Gx = " + CStr(sCalResult(2).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Gy = " + CStr(sCalResult(2).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Bx = " + CStr(sCalResult(3).x) + vbCrLf
                m_cBackupData = m_cBackupData + "By = " + CStr(sCalResult(3).y) + vbCrLf

                ' Reached only after every section has been appended. Every failure leaves the
                ' function by an exception, so when it returns, the result is True.
                bResult = True
            Else
                Throw New MyException(MyException.Err_Class_t.Tool, 100)
            End If
        Catch ex As MyException
            Throw

        Catch ex As System.Exception

            Throw New MyException(MyException.Err_Class_t.Tool, 199, ex.Message)
        End Try
        Return bResult
    End Function


    ''' <summary>
    ''' Returns True after writing, or throws. A file with the same name is overwritten, because
    ''' append is False.
    ''' </summary>
    Public Function DoBackup(ByRef cBackupName As String)
        DoBackup = False
        Dim nSerialNo As Integer = 0
        Dim cFileName As String = ""

        Try
            ' A failed query or a failed write both come back as an exception, not as
            ' False.
            nSerialNo = m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_GET_SN) 'get serial number
            ' The file name is built from the project, the screen's serial number, the monitor
            ' ID, the target CT and the gamma. Single.ToString follows the current culture, so
            ' gamma 2.2 with CT 6500 ends in "_CT6500_G2.2.lut" on one machine and "_G2,2" on
            ' another.
            cFileName = "\Output\" + m_cProjectName + "_S" + Format(nSerialNo, "00000") + "_M" + Format(m_CurrnetMonitorID, "0") + "_CT" + m_nTargetCT.ToString() + "_G" + m_sTargetGamma.ToString() + ".lut"

            ' The path is StartupPath plus "\Output\...", a folder Venus_Load creates.
            ' Encoding.Default writes in the system's ANSI code page.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + cFileName, m_cBackupData, False, System.Text.Encoding.Default)
            DoBackup = True
        Catch ex As MyException
            Throw

        Catch ex As System.Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 199, ex.Message)
        End Try

    End Function

#Region "Load"
    ''' <summary>
    ''' Sets up state in a fixed order. The resource managers and helper objects come first, then
    ''' the backup buffers, then the INI settings and folders. The language is set last, because it
    ''' needs RM and the menu renderer.
    ''' </summary>
    Private Sub Venus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cIniFile As String = Application.StartupPath & INI_FILE_PATH

        ' The list stays empty until a project fills it; SetMonitorID reads an empty list as no
        ' project.
        m_TVWall_items = New List(Of ui_TVWall_Item)

        US = My.Resources.Resource_en_US.ResourceManager
        TW = My.Resources.Resource_zh_TW.ResourceManager
        CN = My.Resources.Resource_zh_CN.ResourceManager
        ' English is the default until UI_Change_Language applies the language from the INI file.
        RM = US

        m_clsColorCalibration = New cls_ColorCalibration
        clsWaitScreen = New WaitingScreen()
        i1d3 = New cls_i1d3()

        ' R, G, B lines of the backup, and the 3x3 gains with the offsets in row 3.
        m_GammaTable = New String(2) {"", "", ""}
        ' ReDim gives a 4×3 array: rows 0 to 2 hold the gains and row 3 holds the offsets.
        ReDim m_3x3Matrix(3, 2)

        m_cComPort = GetIniInfo("Setting", "ComPort", cIniFile)
        ' Val reads only the leading number, so a value of "10 min" gives 10 and text with no
        ' leading digits gives 0.
        m_WarmUpTime = CInt(Val(GetIniInfo("Setting", "WarmUpTime", cIniFile)))
        m_LUTBit_12 = CShort(Val(GetIniInfo("Setting", "LUTBit12", cIniFile)))
        m_SupportGamutAdj = CInt(Val(GetIniInfo("Setting", "SupportGamutAdj", cIniFile)))

        ' CreateDirectory does nothing when the folder already exists, so this is safe to run on
        ' every start.
        Directory.CreateDirectory(Application.StartupPath & "\Output")
        Directory.CreateDirectory(Application.StartupPath & "\Gamma")
        Directory.CreateDirectory(Application.StartupPath & "\Log")

        Main_MenuStrip.Renderer = New ui_Main_MenuStrip_Renderer

        UI_Change_Language(GetIniInfo("Setting", "Language", cIniFile))
        ' UI_Change_Language replaces unknown codes with en-US and stores the result in
        ' m_Language, so the menu check follows the language actually applied.
        setCheckLanguage(m_Language)
    End Sub

    Private Sub CntSet_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntSet_MenuItem_lay3.Click
        Dim form As Connection_Frm = New Connection_Frm(True)
        form.ShowDialog()
    End Sub
#End Region

#Region "Config File"
    ''' <summary>
    ''' Relative to Application.StartupPath. Every config reader in this region adds it to that
    ''' path.
    ''' </summary>
    Private Const INI_FILE_PATH As String = "\Resource\Venus.ini"

    ''' <summary>
    ''' Returns the value of the key, or "" when the file, section or key is missing. Values longer
    ''' than nSize - 1 characters come back cut.
    ''' </summary>
    Public Function GetIniInfo(ByVal cSection As String, ByVal cKey As String, ByVal cFileName As String, Optional ByVal nSize As Integer = 256) As String
        ' The buffer is padded to nSize spaces. GetPrivateProfileString returns the number of
        ' characters it copied, and Left cuts the padding away: for "COM3" with nSize 256 it
        ' returns 4, which gives "COM3".
        Dim cBuffer As String = Space(nSize)
        Dim nLength As Integer = GetPrivateProfileString(cSection, cKey, "", cBuffer, nSize, cFileName)

        Return Microsoft.VisualBasic.Left(cBuffer, nLength)
    End Function

    ''' <summary>
    ''' The section is "CT" followed by the number, so nCT 6500 reads x and y from [CT6500]. A
    ''' missing value is read as 0.
    ''' </summary>
    Public Sub GetCTConfig(ByVal nCT As Integer, ByRef x As Single, ByRef y As Single)
        Dim cIniFile As String = Application.StartupPath & INI_FILE_PATH

        x = CSng(Val(GetIniInfo("CT" & nCT, "x", cIniFile)))
        y = CSng(Val(GetIniInfo("CT" & nCT, "y", cIniFile)))
    End Sub

    ''' <summary>
    ''' GamutRGB gets the target primaries in R, G, B order.
    ''' </summary>
    Public Sub GetGamutConfig(ByRef ClippingRatio As Single, ByRef GamutRGB() As sxy)
        ' GamutRGB must already have at least three elements, because indexes 0 to 2 are written
        ' without resizing.
        Dim cIniFile As String = Application.StartupPath & INI_FILE_PATH

        ClippingRatio = CSng(Val(GetIniInfo("Gamut", "ClippingRatio", cIniFile)))
        GamutRGB(0).x = CSng(Val(GetIniInfo("Gamut", "Rx", cIniFile)))
        GamutRGB(0).y = CSng(Val(GetIniInfo("Gamut", "Ry", cIniFile)))
        GamutRGB(1).x = CSng(Val(GetIniInfo("Gamut", "Gx", cIniFile)))
        GamutRGB(1).y = CSng(Val(GetIniInfo("Gamut", "Gy", cIniFile)))
        GamutRGB(2).x = CSng(Val(GetIniInfo("Gamut", "Bx", cIniFile)))
        GamutRGB(2).y = CSng(Val(GetIniInfo("Gamut", "By", cIniFile)))
    End Sub

    ''' <summary>
    ''' Both limits come from the [PWM] section and are read through Val, so a non-numeric value
    ''' becomes 0.
    ''' </summary>
    Public Sub GetPWMConfig(ByRef nMax As Integer, ByRef nMin As Integer)
        Dim cIniFile As String = Application.StartupPath & INI_FILE_PATH

        nMax = CInt(Val(GetIniInfo("PWM", "Max", cIniFile)))
        nMin = CInt(Val(GetIniInfo("PWM", "Min", cIniFile)))
    End Sub

    ''' <summary>
    ''' True only when the stored target backlight text is "Auto". Any other value counts as a fixed
    ''' target.
    ''' </summary>
    Public Function CheckTargetBLIsAuto() As Boolean
        Return m_cTargetBL = "Auto"
    End Function

    ''' <summary>
    ''' False when the settings file can't be written, so the caller keeps the current language.
    ''' </summary>
    Public Function SetLanguageToConfig(ByVal lang As String) As Boolean
        ' WritePrivateProfileString returns non-zero on success.
        Return WritePrivateProfileString("Setting", "Language", lang, Application.StartupPath & INI_FILE_PATH) <> 0
    End Function
#End Region

#Region "Language"
    ''' <summary>
    ''' Any language other than zh-TW and zh-CN becomes en-US. Every caption keeps its size and
    ''' style and takes the language's font family.
    ''' </summary>
    Public Sub UI_Change_Language(ByVal lang As String)
        Dim loop_index As Integer

        ' The resource set and culture follow the language. The code that is stored and passed to
        ' the wall items is the normalized one, never the raw input.
        Select Case lang
            Case LANG_ZH_TW
                RM = TW
            Case LANG_ZH_CN
                RM = CN
            Case Else
                lang = LANG_EN_US
                RM = US
        End Select
        m_Language = lang
        CI = New Globalization.CultureInfo(lang)
        ' Only the calling thread's UI culture changes.
        Thread.CurrentThread.CurrentUICulture = CI

        Dim cFontFamily As String = RM.GetString("IDS_FontFamily")
        '-----
        Dim ctrl_Menu() As ToolStripItem = {File_MenuItem_lay1, NewPrj_MenuItem_lay2, OpenPrj_MenuItem_lay2, Save_MenuItem_lay2, SaveAs_MenuItem_lay2, Exit_MenuItem_lay2,
                                            Tool_MenuItem_lay1, Backup_MenuItem_lay2, Restore_MenuItem_lay2, OriginalGamut_MenuItem_lay2,
                                            Setting_MenuItem_lay1, Connection_MenuItem_lay2, CntSet_MenuItem_lay3, ColorMeter_MenuItem_lay2, OpenI1D3_MenuItem_lay3, CenterPattern_MenuItem_lay2,
                                            Language_MenuItem_lay2, English_MenuItem_lay3, TraditionalChinese_MenuItem_lay3, SimplifiedChinese_MenuItem_lay3, About_MenuItem_lay1}
        ' id_Menu runs parallel to ctrl_Menu, and id_Caption to ctrl_Caption. Adding a control
        ' without its ID at the same index makes the loops below throw IndexOutOfRangeException.
        Dim id_Menu() As String = {"IDS_File", "IDS_New_project", "IDS_Open_project", "IDS_Save", "IDS_Save_as_E", "IDS_Exit",
                                   "IDS_Tools", "IDS_Back_up", "IDS_Restore", "IDS_OriginalGamut",
                                   "IDS_Settings", "IDS_Connection", "IDS_Connect_to_RS232", "IDS_Color_meter", "IDS_Open_i1D3", "IDS_Center_pattern",
                                   "IDS_Language", "IDS_English", "IDS_Traditional_Chinese", "IDS_Simplified_Chinese", "IDS_About"}
        ' The meter item names what it does next, as Seti1d3 sets it.
        If OpenI1D3_MenuItem_lay3.Checked Then id_Menu(14) = "IDS_Close_i1D3"

        Dim ctrl_Caption() As Control = {Label_Status_Title, States_PrjName_Lab, States_TileEnable_Lab, States_Rows_Lab, States_Cols_Lab, States_ID_Lab, States_Model_Lab,
                                         States_Connection_Lab, States_ComPort_Lab, States_ContStatus_Lab, States_MeterType_Lab, States_MeterStatus_Lab,
                                         States_TarCT_Lab, States_TarGA_Lab, States_TarBL_Lab, States_Source_Lab, States_PrjStatus_Lab, States_GamutCalibration_Lab,
                                         Label_Tab_TVWall, Label_Tab_Advance, Label_fakeButton_CalOne, Label_fakeButton_CalAll,
                                         Label_fakeButton_Colorimeter, Label_fakeButton_TestPattern, Label_fakeButton_ManualAdjust,
                                         TabPage_TVWall, TabPage_Adv_Colorimeter, TabPage_Adv_TestPattern, TabPage_Adv_ManualAdjust,
                                         Label_CM_Title, Label_fakeButton_CM_Measure, GroupBox_CurrentMeasure, GroupBox_LastMeasure,
                                         CM_cID_Lab, CM_cTP_Lab, CM_cLevel_Lab, CurrentResult_Lab, CM_lID_Lab, CM_lTP_Lab, CM_lLevel_Lab, LastResult_Lab,
                                         Label_TP_Title, TP_ID_Lab, GroupBox_TP_Level, TP_Single_Lab, TP_All_Lab, TP_LevelMin_Lab, TP_LevelMax_Lab, Label_fakeButton_TP_Set,
                                         TP_White_Lab, TP_Red_Lab, TP_Green_Lab, TP_Blue_Lab, TP_External_Lab,
                                         TP_CT_GroupBox, TP_CT_Cool_Label, TP_CT_Neutral_Label, TP_CT_Warm_Label,
                                         Label_MA_Title, MA_ID_Lab, MA_CurrentValue_Lab, GroupBox_MA_Adjust, MA_ValueMin_Lab, MA_ValueMax_Lab,
                                         Label_fakeButton_MA_Set, Label_fakeButton_MA_SetDefault, MA_WithoutMesure_CheckBox,
                                         MA_Red_Lab, MA_Green_Lab, MA_Blue_Lab, MA_Others_Lab,
                                         MA_Red_Gain_Lab, MA_Red_Offset_Lab, MA_Green_Gain_Lab, MA_Green_Offset_Lab, MA_Blue_Gain_Lab, MA_Blue_Offset_Lab,
                                         MA_Others_Brightness_Lab, MA_Others_Contrast_Lab}
        Dim id_Caption() As String = {"IDS_Status", "IDS_Project_Name", "IDS_Tile_Matrix", "IDS_Row", "IDS_Column", "IDS_Monitor_ID", "IDS_Model",
                                      "IDS_Connection", "IDS_ComPort", "IDS_Connect_Status", "IDS_Meter_Type", "IDS_Meter_Status",
                                      "IDS_Target_CT", "IDS_Target_Gamma", "IDS_Target_Backlight", "IDS_Video_Source", "IDS_Project_Status", "IDS_GamutCalibration",
                                      "IDS_TV_Wall", "IDS_Advance", "IDS_Calibration_Single", "IDS_Calibration_All",
                                      "IDS_Colorimeter", "IDS_Test_Pattern", "IDS_Manual_Adjust",
                                      "IDS_TV_Wall", "IDS_Colorimeter", "IDS_Test_Pattern", "IDS_Manual_Adjust",
                                      "IDS_Colorimeter", "IDS_Measure", "IDS_Current_measure", "IDS_Last_measure",
                                      "IDS_Monitor_ID_C", "IDS_Test_Pattern_C", "IDS_Level_C", "IDS_Result", "IDS_Monitor_ID_C", "IDS_Test_Pattern_C", "IDS_Level_C", "IDS_Result",
                                      "IDS_Test_Pattern", "IDS_Monitor_ID_C", "IDS_Level", "IDS_Single", "IDS_All", "IDS_Min_C", "IDS_Max_C", "IDS_Set",
                                      "IDS_White", "IDS_Red", "IDS_Green", "IDS_Blue", "IDS_External",
                                      "IDS_Color_Temperature", "IDS_Cool", "IDS_Neutral", "IDS_Warm",
                                      "IDS_Manual_Adjust", "IDS_Monitor_ID_C", "IDS_Current_value_C", "IDS_Adjust", "IDS_Min_C", "IDS_Max_C",
                                      "IDS_Set", "IDS_SetDefault", "IDS_MA_WithoutMeas",
                                      "IDS_Red", "IDS_Green", "IDS_Blue", "IDS_Others",
                                      "IDS_Gain", "IDS_Offset", "IDS_Gain", "IDS_Offset", "IDS_Gain", "IDS_Offset",
                                      "IDS_Brightness", "IDS_Contrast"}
        '-----
        For loop_index = 0 To ctrl_Menu.Length - 1
            With ctrl_Menu(loop_index)
                ' A new Font is built from the resource's family name with the control's own size
                ' and style, so only the typeface changes.
                .Font = New Font(cFontFamily, .Font.Size, .Font.Style, GraphicsUnit.Point)
                .Text = RM.GetString(id_Menu(loop_index))
            End With
        Next
        '-----
        For loop_index = 0 To ctrl_Caption.Length - 1
            With ctrl_Caption(loop_index)
                .Font = New Font(cFontFamily, .Font.Size, .Font.Style, GraphicsUnit.Point)
                .Text = RM.GetString(id_Caption(loop_index))
            End With
        Next

        ' Empty list slots are skipped; each wall item re-labels itself.
        For Each item As ui_TVWall_Item In m_TVWall_items
            If item IsNot Nothing Then item.Change_Language(lang)
        Next

        ' The values already shown follow the language too.
        Me.CM_cTPValue_Lab.Text = GetTestPatternString(m_CM_cTP)
        Me.CM_lTPValue_Lab.Text = GetTestPatternString(m_CM_lTP)
        ' "-" means the meter status has never been set, so it is left alone. Otherwise the label
        ' is re-read from the menu item's check mark.
        If States_MeterStatus_v_Lab.Text <> "-" Then States_MeterStatus_v_Lab.Text = RM.GetString(If(OpenI1D3_MenuItem_lay3.Checked, "IDS_Open", "IDS_Close"))
        If m_bIsProjectOpen = True Then
            ' With a project open, SetMonitorID re-writes the calibration, link and model labels
            ' in the new language, and the source label is refreshed after it.
            SetProjectStatusLabel()
            SetMonitorID(GetCurrentMonitorID())
            m_TVWall_items(GetCurrentMonitorID()).SetSourceStatusString()
        End If
    End Sub
#End Region

#Region "Measure"
    ''' <summary>
    ''' Reads the meter once; the result is left in i1d3's sx, sy, Lv, X, Y and Z.
    ''' </summary>
    Public Sub i1d3Measure()
        ' i1d3 100 is thrown before Measure is called when the meter is closed.
        If i1d3.IsOpen = False Then
            Throw New MyException(MyException.Err_Class_t.i1d3, 100)
        End If
        i1d3.Measure()
    End Sub

    ''' <summary>
    ''' nStableTime is the monitor's power-on time in minutes. Below the warm-up time the operator
    ''' may wait in the progress window, which polls it until it reaches m_WarmUpTime.
    ''' </summary>
    Public Sub CheckWarmUpTime(ByVal nStableTime As Integer)
        ' Example: with m_WarmUpTime 30 and nStableTime 10, the operator is asked whether to wait.
        ' Answering No, or a stable time of 30 or more, returns at once without waiting.
        If nStableTime < m_WarmUpTime Then
            If MsgBox(RM.GetString("IDS_WarmUpTime_001") & vbCrLf & RM.GetString("IDS_WarmUpTime_002") & " " & m_WarmUpTime & " " & RM.GetString("IDS_WarmUpTime_003") & vbCrLf & RM.GetString("IDS_WarmUpTime_004"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim frmProgress As New Progress_Frm
                frmProgress.ShowDialog()
            End If
        End If
    End Sub
#End Region

#Region "Restore"
    ''' <summary>
    ''' Asks for a backup under Output and loads it into the fields SetBackup fills. Returns False
    ''' when the operator cancels; a file that is not a backup raises Tool 202.
    ''' </summary>
    Public Function SetRestore()
        Dim dlgOpen As New OpenFileDialog
        Dim cFileName As String
        Dim I As Integer
        Dim J As Integer

        dlgOpen.InitialDirectory = Application.StartupPath & "\Output"
        dlgOpen.Filter = "LUT (*.lut)|*.lut"
        ' Cancelling the dialog returns False before any field changes, so the previous values
        ' stay in place.
        If dlgOpen.ShowDialog() <> DialogResult.OK Then
            Return False
        End If
        cFileName = dlgOpen.FileName

        Try
            ' The CT is kept in m_BackupCT, not m_nTargetCT, so the project's CT stays unchanged
            ' until DoRestore uses it.
            m_BackupCT = GetBackupValue("Basic", "Target CT", cFileName)

            ' Each LUT line holds 1024 values, each followed by a comma.
            m_GammaTable(0) = GetIniInfo("Calibration", "LUT R", cFileName, 8192)
            m_GammaTable(1) = GetIniInfo("Calibration", "LUT G", cFileName, 8192)
            m_GammaTable(2) = GetIniInfo("Calibration", "LUT B", cFileName, 8192)
            For I = 0 To 2
                ' A line of n comma-ended values splits into n + 1 pieces, the last one empty. A
                ' line passes only when the number of pieces is greater than
                ' GAMMA_TABLE_MAX_LENGTH.
                If m_GammaTable(I).Split(","c).Length <= cls_ColorCalibration.GAMMA_TABLE_MAX_LENGTH Then
                    Throw New MyException(MyException.Err_Class_t.Tool, 202)
                End If
            Next I
            m_PWMValue = GetBackupValue("Calibration", "PWM Value", cFileName)

            For I = 0 To 2
                For J = 0 To 2
                    ' CUShort throws OverflowException for a negative value or one above 65535.
                    ' That exception is caught below and turned into Tool 299.
                    m_3x3Matrix(I, J) = CUShort(GetBackupValue("3x3 Matrix Gain", "Gain [" & I & "," & J & "]", cFileName))
                Next J
                m_3x3Matrix(3, I) = CUShort(GetBackupValue("3x3 Matrix Offset", "Offset [" & I & "]", cFileName))
            Next I

            m_R_Gain = GetBackupValue("Gain", "R", cFileName)
            m_G_Gain = GetBackupValue("Gain", "G", cFileName)
            m_B_Gain = GetBackupValue("Gain", "B", cFileName)
            m_R_Offset = GetBackupValue("Offset", "R", cFileName)
            m_G_Offset = GetBackupValue("Offset", "G", cFileName)
            m_B_Offset = GetBackupValue("Offset", "B", cFileName)
            m_Brightness = GetBackupValue("Picture", "Brightness", cFileName)
            m_Contrast = GetBackupValue("Picture", "Contrast", cFileName)
        Catch ex As MyException
            Throw
        Catch ex As System.Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 299, ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Every numeric key goes through this helper. A missing or non-numeric value raises Tool 202,
    ''' the same error as a bad LUT line, and CInt rounds a decimal value, so "12.6" becomes 13.
    ''' </summary>
    Private Function GetBackupValue(ByVal cSection As String, ByVal cKey As String, ByVal cFileName As String) As Integer
        Dim cValue As String = GetIniInfo(cSection, cKey, cFileName)

        If IsNumeric(cValue) = False Then
            Throw New MyException(MyException.Err_Class_t.Tool, 202)
        End If
        Return CInt(cValue)
    End Function

    ''' <summary>
    ''' Writes what SetRestore loaded to the current monitor: CT, 3x3 matrix and gamma table of the
    ''' backup's CT (saved to NVRAM), PWM, gains, offsets, brightness and contrast.
    ''' </summary>
    Public Function DoRestore()
        Dim cLineData As String = ""
        Dim bIsWrite As Boolean = True
        ' The project's CT is saved so the Finally block can put it back after the backup's CT has
        ' been used.
        Dim nProjectCT As Integer = m_nTargetCT
        DoRestore = False

        Try
            If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
                If m_clsColorCalibration.m_CurrentSource = cls_ColorCalibration.SourceSelType.ST_UserMode Then
                    ' The CT index, the matrix slot and the NVRAM slot follow the backup's CT.
                    m_nTargetCT = m_BackupCT
                    m_clsColorCalibration.SetColorParameter()

                    ' The CT is selected, with 200 to settle, before the gamma table is written,
                    ' so the table lands on the backup's CT.
                    m_clsColorCalibration.clsComPortServ.SETFunction(CUInt(m_clsColorCalibration.m_eCTIdx), cls_ColorCalibration.USER_CT_SELECT)
                    m_clsColorCalibration.clsComPortServ.Wait(200)

                    If m_clsColorCalibration.SetGammaTable(bIsWrite, cLineData) = False Then
                        Throw New MyException(MyException.Err_Class_t.Tool, 203)
                    End If
                Else
                    Throw New MyException(MyException.Err_Class_t.Tool, 102)
                End If

                m_clsColorCalibration.SetPWMValue(bIsWrite, cLineData)

                ' The gains and offsets are sent first, then brightness and contrast, all from the
                ' values SetRestore loaded.
                With m_clsColorCalibration.clsComPortServ
                    .SETFunction(m_R_Gain, cls_ColorCalibration.USER_R_GAIN)
                    .SETFunction(m_G_Gain, cls_ColorCalibration.USER_G_GAIN)
                    .SETFunction(m_B_Gain, cls_ColorCalibration.USER_B_GAIN)
                    .SETFunction(m_R_Offset, cls_ColorCalibration.USER_R_OFFSET)
                    .SETFunction(m_G_Offset, cls_ColorCalibration.USER_G_OFFSET)
                    .SETFunction(m_B_Offset, cls_ColorCalibration.USER_B_OFFSET)
                    .SETFunction(m_Brightness, cls_ColorCalibration.USER_BRIGHTNES)
                    .SETFunction(m_Contrast, cls_ColorCalibration.USER_CONTRAST)
                End With

                DoRestore = True
            Else
                ' When the shown monitor is offline, Tool 200 is thrown before anything is sent.
                Throw New MyException(MyException.Err_Class_t.Tool, 200)
            End If
        Catch ex As MyException
            Throw
        Catch ex As System.Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 299, ex.Message)
        Finally
            ' This runs on success and on every exception. When the backup's CT differs from the
            ' project's, m_nTargetCT and the colour parameters go back to the project. When the
            ' two are equal, nothing is recomputed.
            If m_nTargetCT <> nProjectCT Then
                m_nTargetCT = nProjectCT
                m_clsColorCalibration.SetColorParameter()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Writes the unity 3x3 matrix (Cal_AdjustGamut's SourceRGB) for the project's CT of the
    ''' current monitor, undoing a gamut calibration.
    ''' </summary>
    Public Function DoOriginalGamut()
        ' Rows 0 to 2 put 256 on the diagonal, and row 3 holds the offsets, all zero. This has the
        ' same shape that SetBackup and SetRestore use for m_3x3Matrix.
        Dim SourceRGB(,) As UShort = {{256, 0, 0}, {0, 256, 0}, {0, 0, 256}, {0, 0, 0}}
        Dim nCTSelected As UShort
        DoOriginalGamut = False

        Try
            If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
                If m_clsColorCalibration.m_CurrentSource = cls_ColorCalibration.SourceSelType.ST_UserMode Then
                    ' SetColorParameter is called first so that m_eCTIdx matches the project's CT
                    ' before the matrix is sent to that slot.
                    m_clsColorCalibration.SetColorParameter()
                    nCTSelected = m_clsColorCalibration.m_eCTIdx
                    m_clsColorCalibration.clsComPortServ.SET3x3MatrixFunction(nCTSelected, SourceRGB)
                    DoOriginalGamut = True
                Else
                    Throw New MyException(MyException.Err_Class_t.Tool, 102)
                End If
            Else
                ' An offline monitor raises Tool 250 here.
                Throw New MyException(MyException.Err_Class_t.Tool, 250)
            End If
        Catch ex As MyException
            Throw
        Catch ex As System.Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 299, ex.Message)
        End Try
    End Function
#End Region

End Class
