''' <summary>
''' The calibration window, used through its default instance. Run starts
''' Venus.m_clsColorCalibration.Cal_Process for the current monitor (or, when opened with bIsCalAll
''' set, for every monitor starting with it); cls_ColorCalibration reports back through
''' SetStatusLabel, SetGridView, ClearGridView, CalFlow_PicBox_Changed and Cal_UI_Initial.
''' Cal_Process runs on the UI thread, so the messages are pumped in SetStatusLabel and by
''' Cal_ProduceLUT's wait.
''' </summary>
Public Class cls_ColorCalibration_frm

    ''' <summary>
    ''' How the window was opened, read at Load from Venus.m_clsColorCalibration.bIsCalAll, which
    ''' the opener sets: True for "calibrate all" (the first monitor picked in
    ''' CalibratedSelection_Frm), False for the current monitor only.
    ''' </summary>
    Private m_bIsCalAll As Boolean = False
    ''' <summary>
    ''' Cal_ProduceLUT resets it to 0, enables Cal_Timer and waits until it reaches
    ''' PRODUCE_COUNT_MAX.
    ''' </summary>
    Public m_nProduceCounter As Integer = 0
    Private Const PRODUCE_COUNT_MAX As Integer = 20

    Private m_bIsRunning As Boolean = False
    ''' <summary>
    ''' One label per step, indexed by the CalStateType value (Initial to AdjustGamut).
    ''' </summary>
    Private m_CalFlowLabs() As Label
    Private m_eCurFlow As cls_ColorCalibration.CalStateType = cls_ColorCalibration.CalStateType.None

    Private ReadOnly FLOW_WAIT_COLOR As Color = Color.FromArgb(160, 160, 160)
    Private ReadOnly FLOW_RUN_COLOR As Color = Color.FromArgb(110, 80, 170)
    Private ReadOnly FLOW_DONE_COLOR As Color = Color.FromArgb(60, 150, 80)
    Private ReadOnly FLOW_FAIL_COLOR As Color = Color.FromArgb(190, 50, 50)

#Region "UI_UpdateString"
    Private Sub UI_UpdateString()
        Dim i As Integer = 0
        Dim fontsn As String = Venus.RM.GetString("IDS_FontFamily")
        Dim xfont As New Font(fontsn, 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        Dim sfont As New Font(fontsn, 9.0!, FontStyle.Regular, GraphicsUnit.Point)
        ' Each key pairs by index with the label in labs.
        Dim labs() As Label = {Me.CF_MonitorID_Lab, Me.CF_CalStatus_Lab, Me.CF_RawData_Lab, _
                             Me.CF_Initial_Lab, Me.CF_Prepare_Lab, Me.CF_Measure_Lab, Me.CF_ProduceLUT_Lab, Me.CF_WriteLUT_Lab, _
                             Me.CF_AdjustBL_Lab, Me.CF_AdjustLUT_Lab, Me.CF_AdjustGamut_Lab, Me.CF_Finish_Lab, _
                             Me.Label_fakeButton_CF_Run, Me.Label_fakeButton_CF_Cancel}
        Dim ids() As String = {"IDS_Monitor_ID_C", "IDS_Calibration_Status", "IDS_Raw_data", _
                               "IDS_Initial", "IDS_Track", "IDS_Measure", "IDS_Produce", "IDS_Write", _
                               "IDS_Adjust", "IDS_Fine_M_tune", "IDS_GamutCalibration", "IDS_Result", _
                               "IDS_Run", "IDS_Cancel"}
        For i = 0 To labs.Length - 1
            labs(i).Font = xfont
            labs(i).Text = Venus.RM.GetString(ids(i))
        Next i
        CF_MonitorID_v_Lab.Font = xfont
        CF_Status_Lab.Font = xfont

        CF_RawData_DataGridView.Font = sfont
        CF_Level_Col.HeaderText = Venus.RM.GetString("IDS_Level")

        If m_bIsCalAll Then
            Me.Text = Venus.RM.GetString("IDS_Calibration_All")
        Else
            Me.Text = Venus.RM.GetString("IDS_Calibration_Single")
        End If
    End Sub
#End Region

#Region "Called by cls_ColorCalibration"
    Public Sub SetStatusLabel(ByVal Msg As String)
        CF_Status_Lab.Text = Msg
        CF_Status_Lab.Refresh()
        ' Lets Cancel reach SetCancel while Cal_Process works; only while the window is up.
        If Me.Visible Then
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Writes the meter's last reading (Venus.i1d3) for gray level nLevel into grid row nRow, in
    ''' the colour of the measured pattern.
    ''' </summary>
    Public Sub SetGridView(ByVal nLevel As Integer, ByVal nRow As Integer, ByVal DrawColor As Color)
        With Venus.i1d3
            Dim values() As Object = {nLevel, Format(.sx, "0.0000"), Format(.sy, "0.0000"), Format(.Lv, "0.000"), _
                                  Format(.X, "0.000"), Format(.Y, "0.000"), Format(.Z, "0.000")}
            While CF_RawData_DataGridView.Rows.Count <= nRow
                CF_RawData_DataGridView.Rows.Add()
            End While
            CF_RawData_DataGridView.Rows(nRow).SetValues(values)
            CF_RawData_DataGridView.Rows(nRow).DefaultCellStyle.BackColor = DrawColor
        End With
        If Me.Visible Then
            CF_RawData_DataGridView.FirstDisplayedScrollingRowIndex = nRow
        End If
        CF_RawData_DataGridView.Refresh()
    End Sub

    Public Sub ClearGridView()
        CF_RawData_DataGridView.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Called with the state that comes next: the step before it is done and it becomes the running
    ''' one (Finish shows done). An Err_ state marks its step failed.
    ''' </summary>
    Public Sub CalFlow_PicBox_Changed(ByVal eState As cls_ColorCalibration.CalStateType)
        Select Case eState
            Case cls_ColorCalibration.CalStateType.Err_Initial To cls_ColorCalibration.CalStateType.Err_AdjustLUT
                ' Err_Initial..Err_AdjustLUT follow the order of Initial..AdjustLUT.
                m_CalFlowLabs(eState - cls_ColorCalibration.CalStateType.Err_Initial).BackColor = FLOW_FAIL_COLOR
            Case cls_ColorCalibration.CalStateType.Err_Prepare
                m_CalFlowLabs(cls_ColorCalibration.CalStateType.Prepare).BackColor = FLOW_FAIL_COLOR
            Case cls_ColorCalibration.CalStateType.Err_AdjustBL
                m_CalFlowLabs(cls_ColorCalibration.CalStateType.AdjustBL).BackColor = FLOW_FAIL_COLOR
            Case cls_ColorCalibration.CalStateType.Initial To cls_ColorCalibration.CalStateType.AdjustGamut
                If m_eCurFlow <> cls_ColorCalibration.CalStateType.None Then
                    m_CalFlowLabs(m_eCurFlow).BackColor = FLOW_DONE_COLOR
                End If
                If eState = cls_ColorCalibration.CalStateType.Finish Then
                    m_CalFlowLabs(eState).BackColor = FLOW_DONE_COLOR
                Else
                    m_CalFlowLabs(eState).BackColor = FLOW_RUN_COLOR
                End If
                m_eCurFlow = eState
        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the window for monitor ID: steps waiting, no status, empty grid.
    ''' </summary>
    Public Sub Cal_UI_Initial(ByVal ID As Integer)
        Dim lab As Label
        CF_MonitorID_v_Lab.Text = Format(ID, "000")
        CF_Status_Lab.Text = ""
        ClearGridView()
        For Each lab In m_CalFlowLabs
            lab.BackColor = FLOW_WAIT_COLOR
        Next
        m_eCurFlow = cls_ColorCalibration.CalStateType.None
        ' The gamut step runs only with gamut calibration on.
        CF_AdjustGamut_Lab.Visible = (Venus.m_nGamutCal = 1)
        Me.Refresh()
    End Sub

    Private Sub Cal_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cal_Timer.Tick
        If m_nProduceCounter < PRODUCE_COUNT_MAX Then
            m_nProduceCounter += 1
        End If
    End Sub
#End Region

    Private Sub cls_ColorCalibration_frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_bIsCalAll = Venus.m_clsColorCalibration.bIsCalAll
        UI_UpdateString()
        Cal_UI_Initial(Venus.GetCurrentMonitorID)
    End Sub

    Private Sub Label_fakeButton_CF_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CF_Run.Click
        If m_bIsRunning Then
            Exit Sub
        End If
        m_bIsRunning = True
        Label_fakeButton_CF_Run.Enabled = False
        Cal_UI_Initial(Venus.GetCurrentMonitorID)
        CalFlow_PicBox_Changed(cls_ColorCalibration.CalStateType.Initial)

        ' Cal_Process reports its own result (tile status and MsgBox).
        Try
            With Venus.m_clsColorCalibration
                .bIsCalAll = m_bIsCalAll
                .SetCancel(False)
                .SetColorParameter()
                .Cal_Process()
            End With
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[C" & 999 & "] " & ex.Message)
        Finally
            ' A run that stopped before Finish leaves its step marked failed.
            If m_eCurFlow <> cls_ColorCalibration.CalStateType.None And m_eCurFlow <> cls_ColorCalibration.CalStateType.Finish Then
                m_CalFlowLabs(m_eCurFlow).BackColor = FLOW_FAIL_COLOR
            End If
            Cal_Timer.Enabled = False
            Venus.m_clsColorCalibration.SetCancel(False)
            m_bIsRunning = False
            Label_fakeButton_CF_Run.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' While running, asks Cal_Process to stop at its next check; otherwise closes the window.
    ''' </summary>
    Private Sub Label_fakeButton_CF_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CF_Cancel.Click
        If m_bIsRunning Then
            Venus.m_clsColorCalibration.SetCancel(True)
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cls_ColorCalibration_frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If m_bIsRunning Then
            Venus.m_clsColorCalibration.SetCancel(True)
            e.Cancel = True
        End If
    End Sub

    Private Sub Label_fakeButton_CF_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CF_Run.MouseDown, Label_fakeButton_CF_Cancel.MouseDown
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_CF_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CF_Run.MouseUp, Label_fakeButton_CF_Cancel.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_CalFlowLabs = {CF_Initial_Lab, CF_Measure_Lab, CF_ProduceLUT_Lab, CF_WriteLUT_Lab, CF_AdjustLUT_Lab, _
                         CF_Finish_Lab, CF_Prepare_Lab, CF_AdjustBL_Lab, CF_AdjustGamut_Lab}

    End Sub

End Class
