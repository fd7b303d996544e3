''' <summary>
''' Tracks a device's warm-up and closes once it is done. On load it sets the localized texts, reads
''' the power-on time through Venus.m_clsColorCalibration.clsComPortServ, switches the centre
''' pattern on, sizes the bar to Venus.m_WarmUpTime and starts Progress_Timer. Each tick reads the
''' power-on time again and updates the bar and label. When the reading reaches the required time,
''' the tick stops the timer, turns the pattern off and closes the form. FormClosed stops the timer
''' and turns the pattern off on every close path. GetWarmtime returns the last reading.
''' </summary>
Public Class Progress_Frm
    Public ReadOnly Property GetWarmtime()
        Get
            Return Warmtime
        End Get
    End Property
    ''' <summary>
    ''' Last power-on time read from the device, in the unit of Venus.m_WarmUpTime. It is set on
    ''' load and on each tick.
    ''' </summary>
    Private Warmtime As Integer = 0
    Private Sub UI_UpdateString()
        Dim loop_index As Integer
        Dim font_widget As New Font(Venus.RM.GetString("IDS_FontFamily"), 11.25, FontStyle.Regular, GraphicsUnit.Point)
        Dim font_light As New Font(Venus.RM.GetString("IDS_FontFamily"), 12, FontStyle.Regular, GraphicsUnit.Point)
        '-----
        Dim ctrl_Button() As Label = {Label_fakeButton_PF_Exit}
        ' Each control array pairs by index with its resource-ID array below, so a control added
        ' here needs an ID at the same position.
        Dim ctrl_Sentence() As Label = {PF_timer_Lab, PF_unnit_Lab}

        Dim id_Button() As String = {"IDS_Exit"}
        Dim id_Sentence() As String = {"IDS_WarmUpTime_005", "IDS_WarmUpTime_003"}
        '-----
        For loop_index = 0 To ctrl_Button.Length - 1
            With ctrl_Button(loop_index)
                .Font = font_widget
                .Text = Venus.RM.GetString(id_Button(loop_index))
            End With
        Next
        '-----
        For loop_index = 0 To ctrl_Sentence.Length - 1
            With ctrl_Sentence(loop_index)
                .Font = font_light
                .Text = Venus.RM.GetString(id_Sentence(loop_index))
            End With
        Next

        Me.Text = Venus.RM.GetString("IDS_WarmUpProgress")
    End Sub

    Private Sub Label_fakeButton_PF_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_PF_Exit.Click
        Me.Close()
    End Sub

    Private Sub Progress_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Progress_Timer.Tick
        Warmtime = Venus.m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_POWER_ON_TIME)
        ' With a warm-up time of 30, a reading of 29 updates the bar and a reading of 30 closes
        ' the form. Inside this branch the value stays below Maximum.
        If Warmtime < Venus.m_WarmUpTime Then
            If Warmtime <> PF_ProgressBar.Value Then
                PF_ProgressBar.Value = Warmtime
                PF_Time_v_Lab.Text = Warmtime
            End If
        Else
            Progress_Timer.Enabled = False
            SetCenterPattern(False)
            Me.Close()
        End If
    End Sub
    Private Sub SetCenterPattern(ByVal Enable As Boolean)
        Dim nPattern As Short
        ' True selects the Combine pattern and False selects Disable. Either value is sent as a
        ' Short.
        If Enable = True Then nPattern = cls_ColorCalibration.CenterPatternType_t.Combine Else nPattern = cls_ColorCalibration.CenterPatternType_t.Disable
        Venus.m_clsColorCalibration.clsComPortServ.SETFunction(nPattern, cls_ColorCalibration.USER_CENTER_PATTERN)
    End Sub
    Private Sub Progress_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.StartPosition = FormStartPosition.Manual
        ' Places the form 300 pixels right of and 300 pixels below the main window.
        Me.Location = New Point(Venus.Location.X + 300, Venus.Location.Y + 300)
        UI_UpdateString()
        Warmtime = Venus.m_clsColorCalibration.clsComPortServ.GETFunction(cls_ColorCalibration.USER_POWER_ON_TIME)
        Call SetCenterPattern(True)
        ' Maximum is set before Value so the first reading is bounded by the required warm-up time
        ' rather than the designer's 60. A monitor that warmed up while the question was open shows
        ' a full bar, and the first tick closes the window.
        PF_ProgressBar.Maximum = Venus.m_WarmUpTime
        ' Math.Min keeps the value within Maximum, because ProgressBar throws an exception for a
        ' value above it.
        PF_ProgressBar.Value = Math.Min(Warmtime, Venus.m_WarmUpTime)
        PF_Time_v_Lab.Text = Warmtime
        Progress_Timer.Enabled = True
    End Sub

    Private Sub Progress_Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Progress_Timer.Enabled = False
        ' Also runs when the user leaves early through the exit label, so the pattern is switched
        ' off there too.
        Call SetCenterPattern(False)
    End Sub
End Class
