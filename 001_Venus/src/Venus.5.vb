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
        Try
            ' The status is set before ShowDialog, which blocks until the wait screen closes. It
            ' is reset to None only when that returns normally. If an exception is thrown, it
            ' stays Connect.
            m_UIWait_Status = WaitStatus_t.Connect
            'determine is ConnectALL
            m_bIsConnectAll = bIsConnectAll

            'clear "No Response" dialog
            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            m_UIWait_Status = WaitStatus_t.None
        Catch ex As MyException
            m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            ' Unexpected errors show as "[RS232199] " followed by the message.
            MsgBox("[RS232" & CStr(199) & "] " + ex.Message)
        End Try
    End Sub


    '---------------------------------------------------------------------------------------------
    '[Normal]
    '---------------------------------------------------------------------------------------------
    Public Function DoConnection(ByVal bIsConnectAll As Boolean)
        Dim nMonitorIndex As Integer = 0
        Dim nRet As Integer = 255
        DoConnection = False

        Dim cModelName As String = ""

        ComPort01.Close()                       'clear port setting
        ComPort01.PortName = m_cComPort

        m_clsColorCalibration.SetComPortServ(cls_ColorCalibration.SourceSelType.ST_UserMode, ComPort01)

        Dim nTargetLv As Integer = 0
        '------------------------------------------------------------
        '   Connnect All(default)
        '------------------------------------------------------------
        If bIsConnectAll = True Then
            'try to connect all monitor

            For nMonitorIndex = 1 To m_nTVWallTotal
                ' Each screen becomes the command target before it is queried. The SetMonitorID
                ' call after the loop puts the target back on the current screen.
                m_CmdMonitorID = nMonitorIndex
                nRet = m_clsColorCalibration.clsComPortServ.GETFunction(36, cModelName)
                ' 255 means no response. The model name and target Lv are read only from screens
                ' that answered.
                If nRet = 255 Then
                    'No Response
                    m_TVWall_items(nMonitorIndex).SetRS232Connect(False)
                Else                            'OK
                    m_TVWall_items(nMonitorIndex).SetRS232Connect(True)
                    m_TVWall_items(nMonitorIndex).SetModel_Name(cModelName)

                    nTargetLv = 0
                    nTargetLv = m_clsColorCalibration.clsComPortServ.GETFunction(34)
                    m_TVWall_items(nMonitorIndex).SetTargetLv(nTargetLv)
                End If
            Next nMonitorIndex
            SetMonitorID(GetCurrentMonitorID()) 'backto current monitor

            ' True is returned whether or not any screen answered. The per-screen result is each
            ' item's RS232 connect flag.
            DoConnection = True

            '------------------------------------------------------------
            '   Only Current .
            '------------------------------------------------------------
        Else
            nRet = m_clsColorCalibration.clsComPortServ.GETFunction(36, cModelName)
            If nRet = 255 Then
                'No Response
                m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(False)
            Else                                'OK
                m_TVWall_items(GetCurrentMonitorID()).SetRS232Connect(True)
                m_TVWall_items(GetCurrentMonitorID()).SetModel_Name(cModelName)

                nTargetLv = 0
                nTargetLv = m_clsColorCalibration.clsComPortServ.GETFunction(34)
                m_TVWall_items(GetCurrentMonitorID()).SetTargetLv(nTargetLv)
            End If
            DoConnection = True
        End If


        '------------------------------------------------------------
        '   set monitor status
        '------------------------------------------------------------
        If m_bIsProjectOpen Then                    'only execute while a project is opening.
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

    Private Sub Seti1d3(ByVal SetOpen As Boolean)
        Try
            If SetOpen Then
                ' The menu text, check mark and meter label change only when Open or Close returns
                ' True. Otherwise the UI is left as it was and no message is shown.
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
            Throw
        End Try

    End Sub



    Private Sub OpenI1D3_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenI1D3_MenuItem_lay3.Click
        Try
            ' The menu toggles on IsOpen, so one item both opens and closes the meter.
            If i1d3.IsOpen = False Then                 'Check i1d3 Status
                Seti1d3(True)
            Else
                Seti1d3(False)
            End If

        Catch ex As FileNotFoundException
            Try
                ' The exception is thrown and caught here only to get the i1d3 200 message text.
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

    Private Sub Backup_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cBackupName As String = ""
        Dim cResult As String = ""
        Try
            m_UIWait_Status = WaitStatus_t.Backup
            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            ' DoBackup runs only when the wait screen reports success. cBackupName is passed
            ' empty.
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

    Public Sub SetMonitorID(ByRef index As Integer)
        m_CmdMonitorID = index
        ' 99 only moves the command target. The current screen and the status labels stay as they
        ' were.
        If 99 <> index Then
            m_CurrnetMonitorID = index
            ' An empty list means no project is loaded yet, so the list is not indexed.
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
                    ' Any status other than the three handled here is treated as an error.
                    Throw New System.Exception()
            End Select

            'update connection status
            States_ContStatus_v_Lab.Text = m_TVWall_items(index).GetRS232ConnectString()
        End If
    End Sub

    Public Function GetCurrentMonitorID() As Integer
        GetCurrentMonitorID = m_CurrnetMonitorID
    End Function

    Public Function GetCmdMonitorID() As Integer
        GetCmdMonitorID = m_CmdMonitorID
    End Function

    Public Sub CheckSourceStatus()
        Dim nRet As Integer = 0

        ' Nothing is checked or changed when the current screen is not connected.
        If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
            ' 0 means no source. For 1, a second query chooses internal (0) or external (anything
            ' else). Any other value raises RS232 102.
            nRet = m_clsColorCalibration.clsComPortServ.GETFunction(5)
            ' The 400 ms wait runs after the first query, whatever it returned.
            m_clsColorCalibration.clsComPortServ.Wait(400)
            If nRet = 0 Then
                m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.NoSource)
            ElseIf nRet = 1 Then
                If m_clsColorCalibration.clsComPortServ.GETFunction(18) = 0 Then
                    m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.Internal)
                Else
                    m_TVWall_items(m_CurrnetMonitorID).SetSourceStatus(SourceStatus_t.External)
                End If
            Else
                Throw New MyException(MyException.Err_Class_t.RS232, 102)
            End If
        End If
    End Sub
    Public Sub CheckDeviceStatus(ByVal CheckItem As CheckDevice_t)
        Dim nTarget As Integer = 0
        Dim bIsConnectAll As Boolean = False
        '--------------------------------------------
        '   decide from which index to check
        '--------------------------------------------
        If CheckItem <> CheckDevice_t.All Then
            nTarget = CheckItem                 'only check one item
        End If

        Try
            Dim i As Integer
            ' CheckDevice_t.All must stay the highest value. With All the loop runs from 0, so
            ' comPort [0] is always checked before Meter [1]. With a single item, nTarget equals
            ' CheckItem and only that case runs.
            For i = nTarget To CheckItem    'firstindex to lastindex

                Select Case i
                    Case CheckDevice_t.All
                    Case CheckDevice_t.RS232                                    '[0] comPort
                        ' The connection dialog also opens for a connected screen when m_bIsReSend
                        ' is set. bIsConnectAll is always False here, so only the current screen
                        ' is retried.
                        If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Or m_bIsReSend = True Then
                            Dim form As Connection_Frm = New Connection_Frm(bIsConnectAll)
                            form.IsAccessible = True
                            form.ShowDialog()
                        End If

                        ' After the dialog, a screen that is still disconnected raises RS232 100.
                        If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then     'Still False(NoResponse)
                            Throw New MyException(MyException.Err_Class_t.RS232, 100)
                        End If
                    Case CheckDevice_t.i1D3                                     '[1] i1d3
                        If i1d3.IsOpen = False Then
                            MsgBox(RM.GetString("IDS_i1D3_Retry"))
                            ' A fresh meter object is made before retrying the open.
                            i1d3 = New cls_i1d3()
                            Seti1d3(True)
                            ' If the retry fails, the meter is closed before i1d3 101 is raised.
                            If i1d3.IsOpen = False Then
                                Seti1d3(False)
                                Throw New MyException(MyException.Err_Class_t.i1d3, 101)
                            End If
                        End If
                End Select
            Next i
        Catch ex As MyException
            Throw
        Catch ex As Exception
            ' Errors that are not MyException become Others 999 and keep the original message.
            Throw New MyException(MyException.Err_Class_t.Others, 999, ex.Message)
        End Try

    End Sub

    Private Sub Restore_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Restore_MenuItem_lay2.Click
        Try
            m_UIWait_Status = WaitStatus_t.Restore

            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            ' The restore result is whatever the wait screen reports in bResult.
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

    Private Sub OriginalGamut_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            m_UIWait_Status = WaitStatus_t.OriginalGamut

            'refresh 
            clsWaitScreen.Close()
            clsWaitScreen = New WaitingScreen()
            clsWaitScreen.IsAccessible = True
            clsWaitScreen.ShowDialog()

            ' The result comes from the wait screen's bResult.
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

    Public Function SetBackup()
        Dim cLineData As String = ""

        Dim bIsMode1 As Boolean = False
        Dim bResult As Boolean = False
        Try

            Dim sCalResult(3) As sxy

            ' A backup needs a connected current screen (else Tool 100) and the user mode source
            ' (else Tool 102).
            If m_TVWall_items(m_CurrnetMonitorID).GetRS232Connect() Then
                If m_clsColorCalibration.m_CurrentSource = cls_ColorCalibration.SourceSelType.ST_UserMode Then      'check current source type. 
                    '-------------------------------------------
                    ' Set CT to User Mode 
                    '-------------------------------------------
                    m_clsColorCalibration.clsComPortServ.SETFunction(CUInt(m_clsColorCalibration.m_eCTIdx), 12)
                    ' The CT is set to user mode and given 200 ms before the gamma table is read.
                    ' A failed SetGammaTable raises Tool 101.
                    m_clsColorCalibration.clsComPortServ.Wait(200)

                    '-------------------------------------------
                    ' Set Gamma Table
                    '-------------------------------------------
                    If m_clsColorCalibration.SetGammaTable(bIsMode1, cLineData) = False Then    'Set Gamma Table (0~4096,0~4096,0~4096) 
                        Throw New MyException(MyException.Err_Class_t.Tool, 101)
                    End If
                Else
                    Throw New MyException(MyException.Err_Class_t.Tool, 102)
                End If

                m_clsColorCalibration.SetPWMValue(bIsMode1, cLineData)          'Set PWM Value


                MAValue_Update(True, 0)                'Set RGB Gain & Offset  

                sCalResult = m_TVWall_items(m_CurrnetMonitorID).GetCalResult()     'Set Result


                '-------------------------------------------
                ' Set Backup String
                '-------------------------------------------
                'Basic
                m_cBackupData = "[Basic]" + vbCrLf
                m_cBackupData = m_cBackupData + "Monitor ID = " + m_CurrnetMonitorID.ToString() + vbCrLf
                m_cBackupData = m_cBackupData + "Project Name = " + m_cProjectName + vbCrLf
                m_cBackupData = m_cBackupData + "Project Status = " + m_TVWall_items(m_CurrnetMonitorID).GetCalStatusStr() + vbCrLf
                m_cBackupData = m_cBackupData + "Target CT = " + m_nTargetCT.ToString() + vbCrLf

                'LUT
                m_cBackupData = m_cBackupData & "[Calibration]" + vbCrLf
                ' m_GammaTable must hold at least three entries, in R, G, B order.
                m_cBackupData = m_cBackupData + "LUT R = " + m_GammaTable(0) + vbCrLf
                m_cBackupData = m_cBackupData + "LUT G = " + m_GammaTable(1) + vbCrLf
                m_cBackupData = m_cBackupData + "LUT B = " + m_GammaTable(2) + vbCrLf
                m_cBackupData = m_cBackupData + "PWM Value = " + CStr(m_PWMValue) + vbCrLf

                'matrix 3x3
                m_cBackupData = m_cBackupData & "[3x3 Matrix Gain]" + vbCrLf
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
                ' Row 3 of m_3x3Matrix holds the offsets, so the matrix needs rows 0 to 3.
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
                ' sCalResult is read in white, red, green, blue order, indices 0 to 3.
                m_cBackupData = m_cBackupData + "Wx = " + CStr(sCalResult(0).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Wy = " + CStr(sCalResult(0).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Rx = " + CStr(sCalResult(1).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Ry = " + CStr(sCalResult(1).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Gx = " + CStr(sCalResult(2).x) + vbCrLf
                m_cBackupData = m_cBackupData + "Gy = " + CStr(sCalResult(2).y) + vbCrLf
                m_cBackupData = m_cBackupData + "Bx = " + CStr(sCalResult(3).x) + vbCrLf
                m_cBackupData = m_cBackupData + "By = " + CStr(sCalResult(3).y) + vbCrLf

                bResult = True
            Else
                Throw New MyException(MyException.Err_Class_t.Tool, 100)
            End If
        Catch ex As MyException
            Throw

        Catch ex As System.Exception

            ' Any non-MyException is wrapped as Tool 199 and keeps its message.
            Throw New MyException(MyException.Err_Class_t.Tool, 199, ex.Message)
        End Try
        Return bResult
    End Function


    Public Function DoBackup(ByRef cBackupName As String)
        DoBackup = False
        Dim nPrjStatus As Integer = 0
        Dim cFileName As String = ""

        Try
            ' A failed status query or a failed write both come back as an exception, not as
            ' False.
            nPrjStatus = m_clsColorCalibration.clsComPortServ.GETFunction(21) 'get project Status
            ' The file name is built from the project, the screen's project status, the monitor
            ' ID, the target CT and the gamma. Single.ToString follows the current culture, so
            ' gamma 2.2 with CT 6500 ends in "_CT6500_G2.2.lut" on one machine and "_G2,2" on
            ' another.
            cFileName = "\Output\" + m_cProjectName + "_S" + Format("00000", CStr(nPrjStatus)) + "_M" + Format(m_CurrnetMonitorID, CStr(0)) + "_CT" + m_nTargetCT.ToString() + "_G" + m_sTargetGamma.ToString() + ".lut"

            ' This writes whatever m_cBackupData holds, which SetBackup builds. Passing False
            ' overwrites an existing file of the same name. Encoding.Default is the system ANSI
            ' code page.
            My.Computer.FileSystem.WriteAllText(Application.StartupPath + cFileName, m_cBackupData, False, System.Text.Encoding.Default)
            DoBackup = True
        Catch ex As MyException
            Throw

        Catch ex As System.Exception
            Throw New MyException(MyException.Err_Class_t.Tool, 199, ex.Message)
        End Try

    End Function

End Class
