' Handles the main window's events for a wall of monitors. It covers tab and fake-button
' navigation, manual adjustment of one monitor's gains, offsets, brightness and contrast, test and
' center patterns, colorimeter readings, the language menu, and projects stored as INI files.
' Nearly every action first passes CheckProjectOpen and then checks the current monitor's RS232
' connection before going through m_clsColorCalibration.clsComPortServ. Commands go to the monitor
' ID given by SetMonitorID, which a broadcast switches to 99 and afterwards sets back. The
' handlers share form fields: m_TVWall_items and m_ProjectStatus indexed by monitor ID from 1, the
' cached m_R_Gain through m_Contrast, m_TP_CT, and m_LastPattern and m_LastLevel, which the
' Colorimeter page reads. A project must be created or opened first, because only SetTVWall builds
' the wall and marks a project as open.
Partial Public Class Venus
    Inherits System.Windows.Forms.Form

#Region "Enum"
    ''' <summary>
    ''' The values are explicit and not contiguous, so code should compare them by name rather than
    ''' treat them as a range or an index.
    ''' </summary>
    Public Enum ModelName_t As UInt16
        PH460 = 0
        PL460 = 9
    End Enum

    ''' <summary>
    ''' These are passed to CheckDeviceStatus. The Manual adjust Set button checks only i1D3, while
    ''' Colorimeter Measure checks with All.
    ''' </summary>
    Public Enum CheckDevice_t As UInt16
        RS232 = 0
        i1D3 = 1
        InputSource = 2
        All = 3
    End Enum

    Public Enum SourceStatus_t As UInt16
        NoSource = 0
        [External] = 1
        Internal = 2
    End Enum

    Public Enum WaitStatus_t As Short
        None = 0
        Backup = 1
        Restore = 2
        OriginalGamut = 3
        Connect = 4
        Disconnect = 5
    End Enum

    ''' <summary>
    ''' Label_fakeButton_TP_Set_Click converts this type to cls_ColorCalibration.ColorType with
    ''' CType, and the Colorimeter page converts it back. The numbers therefore carry the meaning
    ''' across, and a value renumbered here changes what is stored and shown there.
    ''' </summary>
    Public Enum TestPattern_t As Short
        White = 0
        Red = 1
        Green = 2
        Blue = 3
        External = 4
    End Enum

    ''' <summary>
    ''' Each value is saved as its integer in a monitor's Status key. OpenProject rejects anything
    ''' outside NotCal..Fail, so a member added after Fail would make such a file fail to open until
    ''' that check changes.
    ''' </summary>
    Public Enum ProjectStatus_t As Short
        NotCal = 0
        CalSuccess = 1
        Fail = 2
    End Enum

    ''' <summary>
    ''' Members after UI_None take 1, 2, 3 and so on in declaration order. Inserting a member shifts
    ''' the value of every member after it.
    ''' </summary>
    Enum UICtrl_t As Short
        UI_None = 0

        bt_Cal_One
        bt_Cal_All

        bt_ColorMeter
        bt_CM_Measure

        bt_TestPattern
        bt_TP_Set
        bt_ManualAdjust
        bt_MA_Set
        bt_MA_SetDefault

        UI_TVWall
        UI_Adv
        UI_Tool
        UI_Setting
        UI_Setting_Connection
        UI_Setting_Colormeter
        UI_Setting_CenterPattern
        UI_Project
    End Enum

#End Region

#Region "Parameter"
    ''' <summary>
    ''' A project is saved as an INI file: [Project] holds the project values and one [MonitorNNN]
    ''' section per monitor (NNN = ID, "000") holds its calibration status and W/R/G/B x,y results.
    ''' </summary>
    Private Const PROJECT_SECTION As String = "Project"
    ''' <summary>
    ''' The Open and Save dialogs share this filter. Its description|pattern pairs make the .prj
    ''' pair the first type offered.
    ''' </summary>
    Private Const PROJECT_FILE_FILTER As String = "Venus project (*.prj)|*.prj|All files (*.*)|*.*"
    ''' <summary>
    ''' Key prefixes of the W, R, G, B results in a monitor's section.
    ''' </summary>
    Private Shared ReadOnly PROJECT_WRGB_KEY() As String = {"W", "R", "G", "B"}
    ''' <summary>
    ''' Empty until the project is saved or opened, so Save asks for a file the first time.
    ''' </summary>
    Private m_cProjectFile As String = ""
    ''' <summary>
    ''' Manual adjust items in the order of the UI_MA_RaBtn_CheckedChanged flags.
    ''' </summary>
    Private Shared ReadOnly MA_USER_CODE() As Short = {cls_ColorCalibration.USER_R_GAIN, cls_ColorCalibration.USER_R_OFFSET, _
                                                      cls_ColorCalibration.USER_G_GAIN, cls_ColorCalibration.USER_G_OFFSET, _
                                                      cls_ColorCalibration.USER_B_GAIN, cls_ColorCalibration.USER_B_OFFSET, _
                                                      cls_ColorCalibration.USER_BRIGHTNES, cls_ColorCalibration.USER_CONTRAST}
#End Region

#Region "Controls"
    ''' <summary>
    ''' The TV Wall and Advance buttons use the purple set, the buttons inside the Advance pages
    ''' the light purple one.
    ''' </summary>
    Private Sub Label_fakeButton_Purple_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CalOne.MouseDown, Label_fakeButton_CalAll.MouseDown, Label_fakeButton_Colorimeter.MouseDown, Label_fakeButton_TestPattern.MouseDown, Label_fakeButton_ManualAdjust.MouseDown
        ' The labels stand in for buttons, so the pressed look is drawn by hand: Press on
        ' MouseDown, and Normal again on the matching MouseUp handler below.
        Call ChageFakeButtonBG_Purple(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_Purple_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CalOne.MouseUp, Label_fakeButton_CalAll.MouseUp, Label_fakeButton_Colorimeter.MouseUp, Label_fakeButton_TestPattern.MouseUp, Label_fakeButton_ManualAdjust.MouseUp
        Call ChageFakeButtonBG_Purple(sender, State_t.Normal)
    End Sub

    Private Sub Label_fakeButton_LightPurple_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CM_Measure.MouseDown, Label_fakeButton_TP_Set.MouseDown, Label_fakeButton_MA_Set.MouseDown, Label_fakeButton_MA_SetDefault.MouseDown
        Call ChageFakeButtonBG_LightPurple(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_LightPurple_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CM_Measure.MouseUp, Label_fakeButton_TP_Set.MouseUp, Label_fakeButton_MA_Set.MouseUp, Label_fakeButton_MA_SetDefault.MouseUp
        Call ChageFakeButtonBG_LightPurple(sender, State_t.Normal)
    End Sub

    Private Sub Label_Tab_TVWall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_Tab_TVWall.Click
        Me.Main_TabControl.SelectedTab = Me.TabPage_TVWall
    End Sub

    ''' <summary>
    ''' From the TV Wall page the Advance tab opens its first page; on an Advance page it stays.
    ''' </summary>
    Private Sub Label_Tab_Advance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_Tab_Advance.Click
        If Me.Main_TabControl.SelectedTab Is Me.TabPage_TVWall Then
            Me.Main_TabControl.SelectedTab = Me.TabPage_Adv_Colorimeter
        End If
    End Sub

    Private Sub Label_fakeButton_Colorimeter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_Colorimeter.Click
        Me.Main_TabControl.SelectedTab = Me.TabPage_Adv_Colorimeter
    End Sub

    Private Sub Label_fakeButton_TestPattern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_TestPattern.Click
        Me.Main_TabControl.SelectedTab = Me.TabPage_Adv_TestPattern
    End Sub

    Private Sub Label_fakeButton_ManualAdjust_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_ManualAdjust.Click
        Me.Main_TabControl.SelectedTab = Me.TabPage_Adv_ManualAdjust
    End Sub

    ''' <summary>
    ''' Calibrates the current monitor in the calibration window.
    ''' </summary>
    Private Sub Label_fakeButton_CalOne_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CalOne.Click
        ' bIsCalAll is set before each modal window opens, so a True left over from an earlier Cal
        ' All run does not carry into a single-monitor run.
        Try
            If CheckProjectOpen() = False Then
                Return
            End If
            m_clsColorCalibration.bIsCalAll = False
            cls_ColorCalibration_frm.ShowDialog()
        Catch ex As MyException
            ' Only MyException is caught here. Any other exception leaves the click handler.
            MsgBox(ex.Err_Msg)
        End Try
    End Sub

    ''' <summary>
    ''' CalibratedSelection_Frm asks for the monitor to start with, sets it and opens the
    ''' calibration window, which then goes on through the whole wall.
    ''' </summary>
    Private Sub Label_fakeButton_CalAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CalAll.Click
        Try
            If CheckProjectOpen() = False Then
                Return
            End If
            m_clsColorCalibration.bIsCalAll = True
            ' A new selection form is made on every click, so no choice from an earlier run
            ' remains in it.
            Dim form As CalibratedSelection_Frm = New CalibratedSelection_Frm(CalibratedSelection_Frm.FirstCalMode_t.Noraml)
            form.ShowDialog()
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        End Try
    End Sub
#End Region

#Region "Color Calibration"
    ''' <summary>
    ''' CheckedChanged fires on both check and uncheck, and only the checked side acts. The max
    ''' label set here is the bound that the Set button checks the typed value against: 255 for
    ''' gains and offsets.
    ''' </summary>
    Private Sub MA_RGain_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_RGain_RaBtn.CheckedChanged
        If Me.MA_RGain_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            ' This shows the value cached by the last MAValue_Update, not a fresh read from the
            ' monitor.
            Me.MA_Value_TextBox.Text = m_R_Gain
            ' Unchecking the other seven raises their CheckedChanged, and each of those returns at
            ' once because its button is no longer checked.
            UI_MA_RaBtn_CheckedChanged(True, False, False, False, False, False, False, False)
        End If
    End Sub

    Private Sub MA_ROffset_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_ROffset_RaBtn.CheckedChanged
        If Me.MA_ROffset_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_R_Offset
            UI_MA_RaBtn_CheckedChanged(False, True, False, False, False, False, False, False)
        End If
    End Sub

    Private Sub MA_GGain_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_GGain_RaBtn.CheckedChanged
        If Me.MA_GGain_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_G_Gain
            UI_MA_RaBtn_CheckedChanged(False, False, True, False, False, False, False, False)
        End If
    End Sub

    Private Sub MA_GOffset_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_GOffset_RaBtn.CheckedChanged
        If Me.MA_GOffset_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_G_Offset
            UI_MA_RaBtn_CheckedChanged(False, False, False, True, False, False, False, False)
        End If
    End Sub

    Private Sub MA_BGain_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_BGain_RaBtn.CheckedChanged
        If Me.MA_BGain_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_B_Gain
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, True, False, False, False)
        End If
    End Sub
    Private Sub MA_BOffset_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_BOffset_RaBtn.CheckedChanged
        If Me.MA_BOffset_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_B_Offset
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, True, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Brightness and contrast are bounded at 100, unlike the 255 of the gains and offsets.
    ''' </summary>
    Private Sub MA_Bri_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_Bri_RaBtn.CheckedChanged
        If Me.MA_Bri_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 100
            Me.MA_Value_TextBox.Text = m_Brightness
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, False, True, False)
        End If
    End Sub

    Private Sub MA_Cont_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MA_Cont_RaBtn.CheckedChanged
        If Me.MA_Cont_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 100
            Me.MA_Value_TextBox.Text = m_Contrast
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, False, False, True)
        End If
    End Sub

    ''' <summary>
    ''' The eight radio buttons sit in four panels, so they do not clear one another. The flags (R
    ''' gain, R offset, G gain, G offset, B gain, B offset, brightness, contrast) set all of them,
    ''' which leaves only the chosen one checked; its caller has shown its value and range.
    ''' </summary>
    Public Sub UI_MA_RaBtn_CheckedChanged(ByVal bRG As Boolean, ByVal bRO As Boolean, ByVal bGG As Boolean, ByVal bGO As Boolean, ByVal bBG As Boolean, ByVal bBO As Boolean, ByVal bBri As Boolean, ByVal bCont As Boolean)
        ' Assigning the value a button already has raises no CheckedChanged, so setting the chosen
        ' button to True again does not recurse.
        Me.MA_RGain_RaBtn.Checked = bRG
        Me.MA_ROffset_RaBtn.Checked = bRO
        Me.MA_GGain_RaBtn.Checked = bGG
        Me.MA_GOffset_RaBtn.Checked = bGO
        Me.MA_BGain_RaBtn.Checked = bBG
        Me.MA_BOffset_RaBtn.Checked = bBO
        Me.MA_Bri_RaBtn.Checked = bBri
        Me.MA_Cont_RaBtn.Checked = bCont
    End Sub

    ''' <summary>
    ''' Index of the checked item in MA_USER_CODE order, or -1 when none is chosen.
    ''' </summary>
    Private Function GetMAChosenItem() As Integer
        ' The order must match MA_USER_CODE and the aValueLab array in MAValue_Update, because the
        ' returned index is used to pick from both.
        Dim aRaBtn() As RadioButton = {Me.MA_RGain_RaBtn, Me.MA_ROffset_RaBtn, Me.MA_GGain_RaBtn, Me.MA_GOffset_RaBtn, Me.MA_BGain_RaBtn, Me.MA_BOffset_RaBtn, Me.MA_Bri_RaBtn, Me.MA_Cont_RaBtn}
        Dim i As Integer = 0
        For i = 0 To aRaBtn.Length - 1
            If aRaBtn(i).Checked Then
                Return i
            End If
        Next i
        ' Reached when all eight are unchecked, for example before the user picks an item. Callers
        ' test for a negative result.
        Return -1
    End Function

    ''' <summary>
    ''' Reads the current monitor's gains, offsets, brightness and contrast into m_R_Gain ..
    ''' m_Contrast and their labels: all eight when bIsReadAll, otherwise only the item whose USER_
    ''' code is nType. The chosen item's box shows the value read.
    ''' </summary>
    Public Sub MAValue_Update(ByVal bIsReadAll As Boolean, ByVal nType As Short)
        ' These labels are in the same order as GetMAChosenItem's buttons, so its index selects
        ' the matching label.
        Dim aValueLab() As Label = {Me.RG_Value_Lab, Me.RO_Value_Lab, Me.GG_Value_Lab, Me.GO_Value_Lab, Me.BG_Value_Lab, Me.BO_Value_Lab, Me.Brightness_Value_Lab, Me.Contrast_Value_Lab}
        Dim nItem As Integer = 0

        With m_clsColorCalibration.clsComPortServ
            ' For example, MAValue_Update(False, USER_G_GAIN) reads only m_G_Gain. The other seven
            ' fields keep their cached values, which are still written to the labels below.
            If bIsReadAll Or nType = cls_ColorCalibration.USER_R_GAIN Then m_R_Gain = .GETFunction(cls_ColorCalibration.USER_R_GAIN)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_R_OFFSET Then m_R_Offset = .GETFunction(cls_ColorCalibration.USER_R_OFFSET)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_G_GAIN Then m_G_Gain = .GETFunction(cls_ColorCalibration.USER_G_GAIN)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_G_OFFSET Then m_G_Offset = .GETFunction(cls_ColorCalibration.USER_G_OFFSET)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_B_GAIN Then m_B_Gain = .GETFunction(cls_ColorCalibration.USER_B_GAIN)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_B_OFFSET Then m_B_Offset = .GETFunction(cls_ColorCalibration.USER_B_OFFSET)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_BRIGHTNES Then m_Brightness = .GETFunction(cls_ColorCalibration.USER_BRIGHTNES)
            If bIsReadAll Or nType = cls_ColorCalibration.USER_CONTRAST Then m_Contrast = .GETFunction(cls_ColorCalibration.USER_CONTRAST)
        End With

        ' All eight labels are rewritten even after a single read, so they always mirror the eight
        ' cached fields.
        Me.RG_Value_Lab.Text = m_R_Gain
        Me.RO_Value_Lab.Text = m_R_Offset
        Me.GG_Value_Lab.Text = m_G_Gain
        Me.GO_Value_Lab.Text = m_G_Offset
        Me.BG_Value_Lab.Text = m_B_Gain
        Me.BO_Value_Lab.Text = m_B_Offset
        Me.Brightness_Value_Lab.Text = m_Brightness
        Me.Contrast_Value_Lab.Text = m_Contrast

        ' The text box follows the label of whichever item is checked. After a Set, that is the
        ' item just written and read back.
        nItem = GetMAChosenItem()
        If nItem >= 0 Then
            Me.MA_Value_TextBox.Text = aValueLab(nItem).Text
        End If
    End Sub

    ''' <summary>
    ''' Sends the chosen item's value to the current monitor and, unless "without measure" is
    ''' checked, measures and plots the point on the CIE 1931 chart.
    ''' </summary>
    Private Sub Label_fakeButton_MA_Set_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_MA_Set.Click
        ' The checks run in this order: project open, item chosen, value in range, RS232
        ' connected, colorimeter ready. Any failure throws before anything is sent to the monitor.
        Dim nItem As Integer = GetMAChosenItem()
        Dim nValue As Integer = 0
        Try
            If CheckProjectOpen() = False Then
                Return
            End If
            If nItem < 0 Then
                Throw New MyException(MyException.Err_Class_t.ManualAdjust, 302)
            End If
            ' Example: with brightness chosen the max label reads 100, so 120, -1 or "abc" is
            ' rejected here while 0 and 100 pass. The upper bound is parsed from the label text at
            ' click time.
            If Integer.TryParse(Me.MA_Value_TextBox.Text, nValue) = False OrElse nValue < 0 OrElse nValue > CInt(Me.MA_ValueMax_v_Lab.Text) Then
                Throw New MyException(MyException.Err_Class_t.ManualAdjust, 301)
            End If
            ' m_TVWall_items is indexed by monitor ID. Index 0 is the empty slot that SetTVWall
            ' adds.
            If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then
                Throw New MyException(MyException.Err_Class_t.ManualAdjust, 300)
            End If
            If Me.MA_WithoutMesure_CheckBox.Checked = False Then
                ' The colorimeter is checked before the value is sent, so a missing device leaves
                ' the monitor unchanged.
                CheckDeviceStatus(CheckDevice_t.i1D3)
            End If

            ' SETFunction takes the value first and the USER_ code second. MA_USER_CODE turns the
            ' chosen index into that code.
            m_clsColorCalibration.clsComPortServ.SETFunction(nValue, MA_USER_CODE(nItem))
            ' Read back, so the field and its label keep what the monitor took.
            MAValue_Update(False, MA_USER_CODE(nItem))

            If Me.MA_WithoutMesure_CheckBox.Checked = False Then
                ' The reading lands in the i1d3 fields, and the labels below format each of them
                ' to four decimals.
                i1d3Measure()
                Me.MA_sx_v_Lab.Text = Format(i1d3.sx, "0.0000")
                Me.MA_sy_v_Lab.Text = Format(i1d3.sy, "0.0000")
                Me.MA_L_v_Lab.Text = Format(i1d3.Lv, "0.0000")
                Me.MA_X_v_Lab.Text = Format(i1d3.X, "0.0000")
                Me.MA_Y_v_Lab.Text = Format(i1d3.Y, "0.0000")
                Me.MA_Z_v_Lab.Text = Format(i1d3.Z, "0.0000")
                ' Every Set that measures adds one more dot, so successive settings can be
                ' compared on the same chart.
                MA_PlotPoint(i1d3.sx, i1d3.sy)
            End If
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            ' Exceptions other than MyException get the fixed A-399 prefix, which keeps them apart
            ' from the numbered MyException messages.
            MsgBox("[A - " & CStr(399) & "] " + ex.Message)
        End Try
    End Sub

    Private Sub Label_fakeButton_MA_SetDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_MA_SetDefault.Click
        ' All eight items are reset with no colorimeter check and no measurement, then all eight
        ' are read back.
        Dim i As Integer = 0
        Try
            If CheckProjectOpen() = False Then
                Return
            End If
            If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then
                Throw New MyException(MyException.Err_Class_t.ManualAdjust, 300)
            End If

            With m_clsColorCalibration.clsComPortServ
                ' The first six codes are the R/G/B gains and offsets.
                For i = 0 To 5
                    .SETFunction(RGB_GAIN_OFFSET_DEFAULT_VALUE, MA_USER_CODE(i))
                Next i
                ' Brightness and contrast share one default value, separate from the one used for
                ' the six gains and offsets.
                .SETFunction(BRIGHTNESS_CONTRAST_DEFAULT_VALUE, cls_ColorCalibration.USER_BRIGHTNES)
                .SETFunction(BRIGHTNESS_CONTRAST_DEFAULT_VALUE, cls_ColorCalibration.USER_CONTRAST)
            End With
            ' With bIsReadAll True the nType argument is never compared, so any value reads all
            ' eight.
            MAValue_Update(True, 0)
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[A - " & CStr(399) & "] " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks x,y on the chart: the axes start at (X_AXIS_START, Y_AXIS_START) and 0.1 is 24 pixels
    ''' of the chart image, which the picture box stretches; the offsets centre the 4-pixel dot.
    ''' The points stay on the chart.
    ''' </summary>
    Private Sub MA_PlotPoint(ByVal sx As Single, ByVal sy As Single)
        ' sx divided by 0.1 counts tenths, which are scaled by the per-0.1 spacing. Example: sx =
        ' 0.3127 gives 3.127 tenths; at the summary's 24 pixels that is 75.048, which CInt rounds
        ' to 75 pixels past the x-axis start before the offset is added. nY applies the same
        ' formula with the y constants.
        Dim nX As Integer = X_AXIS_START + CInt(sx / 0.1 * X_SPACING_DELTA_0_1) + X_SPACING_OFFSET
        Dim nY As Integer = Y_AXIS_START + CInt(sy / 0.1 * Y_SPACING_DELTA_0_1) + Y_SPACING_OFFSET
        Dim chart As Image = Me.MA_CIE1931_PictureBox.Image
        Dim bmp As Bitmap

        ' With no image yet, the dot goes on a blank bitmap the size of the box.
        If chart Is Nothing Then
            bmp = New Bitmap(Me.MA_CIE1931_PictureBox.ClientSize.Width, Me.MA_CIE1931_PictureBox.ClientSize.Height)
        Else
            ' The new bitmap first receives the whole old image, earlier dots included, so each
            ' Set adds to the chart instead of replacing it.
            bmp = New Bitmap(chart.Width, chart.Height)
        End If
        Using g As Graphics = Graphics.FromImage(bmp)
            If chart IsNot Nothing Then
                g.DrawImage(chart, 0, 0, bmp.Width, bmp.Height)
            End If
            g.FillEllipse(Brushes.Black, nX, nY, 4, 4)
        End Using
        ' Assigning a new Image makes the box repaint with the added dot.
        Me.MA_CIE1931_PictureBox.Image = bmp
    End Sub
#End Region

#Region "Menu Setting"

    ''' <summary>
    ''' All three checks are cleared first, so exactly one item ends up checked. A code that matches
    ''' none of the three checks English.
    ''' </summary>
    Private Sub setCheckLanguage(ByRef langStr As String)
        Me.English_MenuItem_lay3.Checked = False
        Me.TraditionalChinese_MenuItem_lay3.Checked = False
        Me.SimplifiedChinese_MenuItem_lay3.Checked = False

        Select Case langStr
            Case LANG_EN_US
                Me.English_MenuItem_lay3.Checked = True

            Case LANG_ZH_TW
                Me.TraditionalChinese_MenuItem_lay3.Checked = True

            Case LANG_ZH_CN
                Me.SimplifiedChinese_MenuItem_lay3.Checked = True

            Case Else
                Me.English_MenuItem_lay3.Checked = True

        End Select
    End Sub

    Private Sub English_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles English_MenuItem_lay3.Click

        Dim lang As String = ""

        ' If the choice cannot be written to the config, the window falls back to m_Language. The
        ' display and the menu check still agree because both use lang.
        If SetLanguageToConfig(LANG_EN_US) = True Then
            lang = LANG_EN_US
        Else
            lang = Me.m_Language
        End If

        UI_Change_Language(lang)

        setCheckLanguage(lang)

    End Sub

    Private Sub TraditionalChinese_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TraditionalChinese_MenuItem_lay3.Click
        Dim lang As String = ""

        ' This follows the same pattern as the English item: the menu check and the displayed
        ' language both follow whichever language was actually kept.
        If SetLanguageToConfig(LANG_ZH_TW) = True Then
            lang = LANG_ZH_TW
        Else
            lang = Me.m_Language
        End If

        UI_Change_Language(lang)

        setCheckLanguage(lang)
    End Sub

    Private Sub SimplifiedChinese_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SimplifiedChinese_MenuItem_lay3.Click
        Dim lang As String = ""

        If SetLanguageToConfig(LANG_ZH_CN) = True Then
            lang = LANG_ZH_CN
        Else
            lang = Me.m_Language
        End If

        UI_Change_Language(lang)

        setCheckLanguage(lang)
    End Sub


#End Region

#Region "Switch Button"
    Private Sub MA_Red_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Red_Gain_Lab.Click
        ' PerformClick, not Select: Mono does not check a radio button on entering it while a
        ' sibling is checked, and m_TP_CT follows the CT buttons' Click.
        Me.MA_RGain_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Red_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Red_Offset_Lab.Click
        Me.MA_ROffset_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Green_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Green_Gain_Lab.Click
        Me.MA_GGain_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Green_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Green_Offset_Lab.Click
        Me.MA_GOffset_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Blue_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Blue_Gain_Lab.Click
        Me.MA_BGain_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Blue_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Blue_Offset_Lab.Click
        Me.MA_BOffset_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Others_Brightness_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Others_Brightness_Lab.Click
        Me.MA_Bri_RaBtn.PerformClick()
    End Sub

    Private Sub MA_Others_Contrast_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Others_Contrast_Lab.Click
        Me.MA_Cont_RaBtn.PerformClick()
    End Sub

    Private Sub TP_White_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_White_Lab.Click
        Me.TP_White_RaBtn.PerformClick()
    End Sub

    Private Sub TP_Red_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Red_Lab.Click
        Me.TP_Red_RaBtn.PerformClick()
    End Sub

    Private Sub TP_Green_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Green_Lab.Click
        ' The green pattern's radio button is TP_Green_Btn, the same control that
        ' Label_fakeButton_TP_Set_Click tests for green.
        Me.TP_Green_Btn.PerformClick()
    End Sub

    Private Sub TP_Blue_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Blue_Lab.Click
        Me.TP_Blue_RaBtn.PerformClick()
    End Sub

    Private Sub TP_External_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_External_Lab.Click
        ' The External label drives TP_None_RaBtn. That button's CheckedChanged also locks the
        ' level box.
        Me.TP_None_RaBtn.PerformClick()
    End Sub

    Private Sub TP_Single_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Single_Lab.Click
        Me.TP_Single_RaBtn.PerformClick()
    End Sub

    Private Sub TP_All_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_All_Lab.Click
        Me.TP_All_RaBtn.PerformClick()
    End Sub

    Private Sub TP_CT_Cool_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_CT_Cool_Label.Click
        Me.TP_CT_Cool_RadioButton.PerformClick()
    End Sub

    Private Sub TP_CT_Neutral_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_CT_Neutral_Label.Click
        Me.TP_CT_Neutral_RadioButton.PerformClick()
    End Sub

    Private Sub TP_CT_Warm_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_CT_Warm_Label.Click
        Me.TP_CT_Warm_RadioButton.PerformClick()
    End Sub
#End Region

#Region "Tab Control"
    Private Sub Main_TabControl_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles Main_TabControl.Selected
        ' Index 0 is the TV Wall page, and every other index is an Advance page, so all Advance
        ' pages share the highlighted Advance tab look.
        If e.TabPageIndex = 0 Then
            ' /////// TV Wall /////////
            Me.Panel_Tab_TVWall.BackgroundImage = My.Resources.tab_TV_Wall_click
            Me.Panel_Tab_Advance.BackgroundImage = My.Resources.tab_Advance

            Me.Label_Tab_TVWall.ForeColor = Color.FromArgb(57, 57, 57)
            Me.Label_Tab_Advance.ForeColor = Color.FromArgb(214, 214, 214)
        Else
            ' ////// Advance Tab /////////
            Me.Panel_Tab_TVWall.BackgroundImage = My.Resources.tab_TV_Wall
            Me.Panel_Tab_Advance.BackgroundImage = My.Resources.tab_Advance_click

            Me.Label_Tab_TVWall.ForeColor = Color.FromArgb(214, 214, 214)
            Me.Label_Tab_Advance.ForeColor = Color.FromArgb(57, 57, 57)
        End If

        ' The Advance pages work on the current monitor; Manual adjust starts from its values.
        If e.TabPage Is Me.TabPage_Adv_ManualAdjust Then
            ' The ID label shows the monitor that the Set and Default buttons will write to.
            Me.MA_ID_v_Lab.Text = GetCurrentMonitorID()
            Try
                ' AndAlso keeps m_TVWall_items from being indexed before any project has built it.
                ' Without a connection the fields keep their earlier cached values.
                If m_bIsProjectOpen AndAlso m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() Then
                    MAValue_Update(True, 0)
                End If
            Catch ex As MyException
                MsgBox(ex.Err_Msg)
            Catch ex As Exception
                MsgBox("[A - " & CStr(399) & "] " + ex.Message)
            End Try
        ElseIf e.TabPage Is Me.TabPage_Adv_TestPattern Then
            ' The Test pattern page likewise shows the current monitor, even though the All option
            ' sends to every monitor.
            Me.TP_ID_v_Lab.Text = GetCurrentMonitorID()
        End If
    End Sub
#End Region

#Region "Project"
    Private Sub NewPrj_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewPrj_MenuItem_lay2.Click
        Try
            ' The dialog's values are copied only on OK. Cancel leaves the open project and wall
            ' untouched.
            m_ProjectFrm = New cls_Project_Frm()
            If m_ProjectFrm.ShowDialog() = DialogResult.OK Then
                m_cProjectName = m_ProjectFrm.PrjName
                m_nRow = m_ProjectFrm.Rows
                m_nCol = m_ProjectFrm.Cols
                m_nTargetCT = m_ProjectFrm.TargetCT
                m_sTargetGamma = m_ProjectFrm.TargetGamma
                m_cTargetBL = m_ProjectFrm.TargetBL
                m_nGamutCal = m_ProjectFrm.GamutCal
                ' Clearing the file makes the next Save ask for a file name instead of writing
                ' over the previous project's file.
                m_cProjectFile = ""

                ' The order matters: SetTVWall sets m_nTVWallTotal, which the status label reads,
                ' and creates the tiles that SelectFirstMonitor focuses.
                SetTVWall()
                SetProjectStatusLabel()
                SelectFirstMonitor()
            End If
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[P - " & CStr(199) & "] " + ex.Message)
        End Try
    End Sub

    Private Sub OpenPrj_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenPrj_MenuItem_lay2.Click
        ' The dialog is shown outside the Try, so only the loading is guarded. Cancel returns
        ' before any project state is touched.
        Dim dlg As New OpenFileDialog()
        dlg.Filter = PROJECT_FILE_FILTER
        If dlg.ShowDialog() <> DialogResult.OK Then
            Return
        End If

        Try
            OpenProject(dlg.FileName)
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            ' P-299 covers exceptions other than MyException, such as a stored number too large
            ' for CInt.
            MsgBox("[P - " & CStr(299) & "] " + ex.Message)
        End Try
    End Sub

    Private Sub Save_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Save_MenuItem_lay2.Click
        SaveProject(False)
    End Sub

    Private Sub SaveAs_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAs_MenuItem_lay2.Click
        SaveProject(True)
    End Sub

    Private Sub Exit_MenuItem_lay2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Exit_MenuItem_lay2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Replaces the wall with m_nRow x m_nCol new tiles, IDs 1..m_nTVWallTotal row by row, each at
    ''' m_TVWall_items(ID); index 0 is no monitor. All start not calibrated and unconnected.
    ''' </summary>
    Private Sub SetTVWall()
        Dim nID As Integer = 0
        Dim item As ui_TVWall_Item = Nothing

        ' The old tiles are removed from the panel and disposed before the list is rebuilt, so a
        ' new wall starts from an empty panel.
        Me.Panel_TVWall.Controls.Clear()
        If m_TVWall_items IsNot Nothing Then
            For Each item In m_TVWall_items
                If item IsNot Nothing Then
                    item.Dispose()
                End If
            Next
        End If
        ' Scrolling back to the origin first keeps the computed Locations absolute, because inside
        ' an AutoScroll panel a control's Location is measured from the scrolled view.
        Me.Panel_TVWall.AutoScrollPosition = New Point(0, 0)

        m_nTVWallTotal = m_nRow * m_nCol
        ' ReDim gives indexes 0..m_nTVWallTotal, one more than the count, so a monitor ID can
        ' index directly and slot 0 goes unused.
        ReDim m_ProjectStatus(m_nTVWallTotal)
        m_TVWall_items = New List(Of ui_TVWall_Item)
        ' Index 0 holds Nothing, so that each list index equals its monitor ID.
        m_TVWall_items.Add(Nothing)

        For nID = 1 To m_nTVWallTotal
            item = New ui_TVWall_Item()
            ' Adding lays the tile out (InitLayout), so the ID and place come after.
            Me.Panel_TVWall.Controls.Add(item)
            item.SetID(nID)
            ' Tiles sit with a 6-pixel margin and gap. Example: with m_nCol = 3, ID 5 has column
            ' (5-1) Mod 3 = 1 and row (5-1) \ 3 = 1, so it sits at x = 6 + (Width+6) and y = 6 +
            ' (Height+6).
            item.Location = New Point(6 + ((nID - 1) Mod m_nCol) * (item.Width + 6), 6 + ((nID - 1) \ m_nCol) * (item.Height + 6))
            item.Show()
            m_TVWall_items.Add(item)
            m_ProjectStatus(nID) = ProjectStatus_t.NotCal
        Next nID

        ' This is the only place a project becomes open. Every handler's CheckProjectOpen depends
        ' on it, and Cal All is enabled here.
        m_bIsProjectOpen = True
        Me.Label_fakeButton_CalAll.Enabled = True
    End Sub

    ''' <summary>
    ''' False, after asking for a project, while none is open.
    ''' </summary>
    Private Function CheckProjectOpen() As Boolean
        If m_bIsProjectOpen = False Then
            MsgBox(RM.GetString("IDS_PopMsg_001"))
        End If
        Return m_bIsProjectOpen
    End Function

    Private Sub SetProjectStatusLabel()
        Me.States_PrjName_v_Lab.Text = m_cProjectName
        ' Tiling shows as enabled for any wall of more than one monitor, for example 1x2 or 2x1,
        ' and as disabled only for 1x1.
        If m_nTVWallTotal > 1 Then
            Me.States_TileEnable_v_Lab.Text = RM.GetString("IDS_Enable")
        Else
            Me.States_TileEnable_v_Lab.Text = RM.GetString("IDS_Disable")
        End If
        Me.States_Rows_v_Lab.Text = m_nRow
        Me.States_Cols_v_Lab.Text = m_nCol
        ' 6500 shows as D65, 9300 as D93, 11000 as D110.
        Me.States_TarCT_v_Lab.Text = "D" & CStr(m_nTargetCT \ 100)
        Me.States_TarGA_v_Lab.Text = m_sTargetGamma.ToString()
        If CheckTargetBLIsAuto() = True Then
            Me.States_TarBL_v_Lab.Text = RM.GetString("IDS_Auto")
        Else
            Me.States_TarBL_v_Lab.Text = m_cTargetBL
        End If
        ' Only the stored value 1 shows as enabled. Any other number shows as disabled.
        If m_nGamutCal = 1 Then
            Me.States_GamutCalibration_v_Lab.Text = RM.GetString("IDS_Enable")
        Else
            Me.States_GamutCalibration_v_Lab.Text = RM.GetString("IDS_Disable")
        End If
    End Sub

    ''' <summary>
    ''' Monitor 1 becomes the current one; focusing its tile fills the rest of the status panel.
    ''' Focus, unlike Select, works even while the window is not the active one.
    ''' </summary>
    Private Sub SelectFirstMonitor()
        SetMonitorID(1)
        Me.States_ID_v_Lab.Text = "1"
        m_TVWall_items(1).Focus()
    End Sub

    ''' <summary>
    ''' Reads the whole file first and only then replaces the open project, so a file that is not a
    ''' project (P200) or lacks a value (P201) leaves it as it was.
    ''' </summary>
    Private Sub OpenProject(ByVal cFile As String)
        Dim cName As String = GetIniInfo(PROJECT_SECTION, "Name", cFile).Trim()
        Dim nRow As Integer = 0
        Dim nCol As Integer = 0
        Dim nTotal As Integer = 0
        Dim nID As Integer = 0
        Dim j As Integer = 0
        Dim cSection As String = ""

        If cName = "" Then
            Throw New MyException(MyException.Err_Class_t.Project, 200)
        End If
        ' CInt rounds a fractional count to the nearest even integer, so 2.5 becomes 2, and it
        ' throws OverflowException outside Integer range. Together with the check below, any count
        ' from 1 upward is accepted.
        nRow = CInt(GetProjectNumber(PROJECT_SECTION, "Rows", cFile))
        nCol = CInt(GetProjectNumber(PROJECT_SECTION, "Cols", cFile))
        If nRow < 1 Or nCol < 1 Then
            Throw New MyException(MyException.Err_Class_t.Project, 201)
        End If
        ' These keys are required too: GetProjectNumber throws P201 for any key that is missing or
        ' not numeric.
        Dim nTargetCT As Integer = CInt(GetProjectNumber(PROJECT_SECTION, "TargetCT", cFile))
        Dim sTargetGamma As Single = CSng(GetProjectNumber(PROJECT_SECTION, "TargetGamma", cFile))
        Dim nGamutCal As Integer = CInt(GetProjectNumber(PROJECT_SECTION, "GamutCal", cFile))
        Dim cTargetBL As String = GetIniInfo(PROJECT_SECTION, "TargetBL", cFile).Trim()
        If cTargetBL = "" Then
            Throw New MyException(MyException.Err_Class_t.Project, 201)
        End If

        nTotal = nRow * nCol
        ' These arrays have nTotal+1 slots so they index by monitor ID in the same way as
        ' m_TVWall_items.
        Dim eStatus(nTotal) As ProjectStatus_t
        Dim sResult(nTotal)() As sxy
        Dim bHasResult(nTotal) As Boolean
        For nID = 1 To nTotal
            cSection = GetProjectMonitorSection(nID)
            eStatus(nID) = CInt(GetProjectNumber(cSection, "Status", cFile))
            ' A stored status such as 3 or -1 fails here before any of the open project is
            ' replaced.
            If eStatus(nID) < ProjectStatus_t.NotCal Or eStatus(nID) > ProjectStatus_t.Fail Then
                Throw New MyException(MyException.Err_Class_t.Project, 201)
            End If
            sResult(nID) = New sxy(3) {}
            For j = 0 To 3
                sResult(nID)(j).x = CSng(GetProjectNumber(cSection, PROJECT_WRGB_KEY(j) & "x", cFile))
                sResult(nID)(j).y = CSng(GetProjectNumber(cSection, PROJECT_WRGB_KEY(j) & "y", cFile))
                ' A monitor never checked keeps zeros and shows no result.
                If sResult(nID)(j).x <> 0 Or sResult(nID)(j).y <> 0 Then
                    bHasResult(nID) = True
                End If
            Next j
        Next nID

        m_cProjectName = cName
        m_nRow = nRow
        m_nCol = nCol
        m_nTargetCT = nTargetCT
        m_sTargetGamma = sTargetGamma
        m_cTargetBL = cTargetBL
        m_nGamutCal = nGamutCal
        m_cProjectFile = cFile

        ' SetTVWall resets every tile to NotCal, so the saved statuses must be applied after it,
        ' not before.
        SetTVWall()
        For nID = 1 To nTotal
            m_TVWall_items(nID).SetCalStatus(eStatus(nID))
            m_ProjectStatus(nID) = eStatus(nID)
            If bHasResult(nID) Then
                m_TVWall_items(nID).SetCalResult(sResult(nID))
            End If
        Next nID
        SetProjectStatusLabel()
        SelectFirstMonitor()
    End Sub

    Private Shared Function GetProjectMonitorSection(ByVal nID As Integer) As String
        ' Example: ID 7 gives Monitor007. IDs from 1000 upward simply take more digits, such as
        ' Monitor1000.
        Return "Monitor" & Format(nID, "000")
    End Function

    ''' <summary>
    ''' A number written with a "." decimal point; a missing or other value means a damaged file.
    ''' </summary>
    Private Function GetProjectNumber(ByVal cSection As String, ByVal cKey As String, ByVal cFile As String) As Double
        Dim dValue As Double = 0
        ' InvariantCulture matches the way SaveProject writes numbers, so a file saved where the
        ' decimal mark is a comma still reads 2.2 as 2.2.
        If Double.TryParse(GetIniInfo(cSection, cKey, cFile), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dValue) = False Then
            Throw New MyException(MyException.Err_Class_t.Project, 201)
        End If
        Return dValue
    End Function

    ''' <summary>
    ''' Save writes to the project's file, asking for one the first time; Save as always asks. The
    ''' file is written anew, so no section of an earlier wall stays in it.
    ''' </summary>
    Private Sub SaveProject(ByVal bIsSaveAs As Boolean)
        ' Save starts from the remembered file. A file chosen in the dialog becomes the project's
        ' file only after a complete write.
        Dim cFile As String = m_cProjectFile
        Dim nID As Integer = 0
        Dim j As Integer = 0
        Dim cSection As String = ""
        Dim sResult() As sxy

        Try
            If CheckProjectOpen() = False Then
                Return
            End If

            If bIsSaveAs = True Or cFile = "" Then
                Dim dlg As New SaveFileDialog()
                dlg.Filter = PROJECT_FILE_FILTER
                ' The project name is offered as the default file name.
                dlg.FileName = m_cProjectName
                If dlg.ShowDialog() <> DialogResult.OK Then
                    Return
                End If
                cFile = dlg.FileName
            End If

            If IO.File.Exists(cFile) Then
                IO.File.Delete(cFile)
            End If
            WriteProjectValue(PROJECT_SECTION, "Name", m_cProjectName, cFile)
            WriteProjectValue(PROJECT_SECTION, "Rows", CStr(m_nRow), cFile)
            WriteProjectValue(PROJECT_SECTION, "Cols", CStr(m_nCol), cFile)
            WriteProjectValue(PROJECT_SECTION, "TargetCT", CStr(m_nTargetCT), cFile)
            ' Gamma and the x,y results are written with InvariantCulture to match
            ' GetProjectNumber. Integers go through CStr.
            WriteProjectValue(PROJECT_SECTION, "TargetGamma", m_sTargetGamma.ToString(Globalization.CultureInfo.InvariantCulture), cFile)
            WriteProjectValue(PROJECT_SECTION, "TargetBL", m_cTargetBL, cFile)
            WriteProjectValue(PROJECT_SECTION, "GamutCal", CStr(m_nGamutCal), cFile)

            For nID = 1 To m_nTVWallTotal
                cSection = GetProjectMonitorSection(nID)
                ' The tile's status is treated as current and copied into m_ProjectStatus before
                ' it is written.
                m_ProjectStatus(nID) = m_TVWall_items(nID).GetCalStatus()
                WriteProjectValue(cSection, "Status", CStr(CInt(m_ProjectStatus(nID))), cFile)
                ' GetCalResult is read at 0..3 in W, R, G, B order, matching PROJECT_WRGB_KEY.
                ' OpenProject reads an all-zero result back as no result.
                sResult = m_TVWall_items(nID).GetCalResult()
                For j = 0 To 3
                    WriteProjectValue(cSection, PROJECT_WRGB_KEY(j) & "x", sResult(j).x.ToString(Globalization.CultureInfo.InvariantCulture), cFile)
                    WriteProjectValue(cSection, PROJECT_WRGB_KEY(j) & "y", sResult(j).y.ToString(Globalization.CultureInfo.InvariantCulture), cFile)
                Next j
            Next nID

            ' The file is remembered only after every write has succeeded, so a Save as that fails
            ' partway keeps the earlier file as the target.
            m_cProjectFile = cFile
            MsgBox(RM.GetString("IDS_PopMsg_006"))
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[P - " & CStr(399) & "] " + ex.Message)
        End Try
    End Sub

    Private Sub WriteProjectValue(ByVal cSection As String, ByVal cKey As String, ByVal cValue As String, ByVal cFile As String)
        ' WritePrivateProfileString returns 0 on failure and creates the file and its sections as
        ' keys are written. The first failed key stops the save with P300.
        If WritePrivateProfileString(cSection, cKey, cValue, cFile) = 0 Then
            Throw New MyException(MyException.Err_Class_t.Project, 300)
        End If
    End Sub
#End Region

#Region "Test Pattern"
    ''' <summary>
    ''' The external source has no level, so the level box is open only for W/R/G/B.
    ''' </summary>
    Private Sub TP_None_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TP_None_RaBtn.CheckedChanged
        Me.TP_Level_TextBox.Enabled = Not Me.TP_None_RaBtn.Checked
    End Sub

    ''' <summary>
    ''' Sends the chosen CT and pattern to the current monitor, or to every monitor through the
    ''' broadcast ID 99. What was sent is kept for the Colorimeter page.
    ''' </summary>
    Private Sub Label_fakeButton_TP_Set_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_TP_Set.Click
        ' White is the default when none of Red, Green, Blue or External is checked.
        Dim ePattern As TestPattern_t = TestPattern_t.White
        Dim nLevel As Integer = 0
        Dim bIsAll As Boolean = Me.TP_All_RaBtn.Checked
        Dim bIsBroadcast As Boolean = False

        Try
            If CheckProjectOpen() = False Then
                Return
            End If

            If Me.TP_Red_RaBtn.Checked Then
                ePattern = TestPattern_t.Red
            ElseIf Me.TP_Green_Btn.Checked Then
                ePattern = TestPattern_t.Green
            ElseIf Me.TP_Blue_RaBtn.Checked Then
                ePattern = TestPattern_t.Blue
            ElseIf Me.TP_None_RaBtn.Checked Then
                ePattern = TestPattern_t.External
            End If

            If ePattern <> TestPattern_t.External Then
                ' The level range is parsed from the min and max labels at click time. External
                ' skips this check, so nLevel stays 0 for it.
                If Integer.TryParse(Me.TP_Level_TextBox.Text, nLevel) = False OrElse nLevel < CInt(Me.TP_LevelMin_v_Lab.Text) OrElse nLevel > CInt(Me.TP_LevelMax_v_Lab.Text) Then
                    Throw New MyException(MyException.Err_Class_t.TestPattern, 201)
                End If
            End If
            ' The connection is checked on the current monitor even when the pattern is broadcast
            ' to all.
            If m_TVWall_items(GetCurrentMonitorID()).GetRS232Connect() = False Then
                Throw New MyException(MyException.Err_Class_t.TestPattern, 200)
            End If

            If bIsAll = True Then
                ' bIsBroadcast records that the ID was changed, so the Finally block restores it
                ' even when a send throws.
                SetMonitorID(99)
                bIsBroadcast = True
            End If

            With m_clsColorCalibration.clsComPortServ
                ' The CT goes out only once one has been picked.
                If Me.TP_CT_Cool_RadioButton.Checked Or Me.TP_CT_Neutral_RadioButton.Checked Or Me.TP_CT_Warm_RadioButton.Checked Then
                    ' m_TP_CT comes from the CT buttons' Click handlers. m_Last_TP_CT keeps the CT
                    ' that was actually sent.
                    .SETFunction(m_TP_CT, cls_ColorCalibration.USER_CT_SELECT)
                    m_Last_TP_CT = m_TP_CT
                End If

                If ePattern = TestPattern_t.External Then
                    .SetInternalPattern(False)
                Else
                    ' On the broadcast only one monitor answers PatternOut's query of the internal
                    ' pattern, so it is switched on for all first.
                    If bIsAll = True Then
                        .SetInternalPattern(True)
                    End If
                    .PatternOut(ePattern, nLevel)
                End If
            End With

            ' While broadcasting, this reads the command ID that is still 99, since Finally has
            ' not yet restored it.
            m_LastMonitorID = GetCmdMonitorID()
            ' These values are stored only after a successful send. A failure leaves the previous
            ' pattern and level for the Colorimeter page.
            m_LastPattern = CType(ePattern, cls_ColorCalibration.ColorType)
            m_LastLevel = nLevel
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[A - " & CStr(299) & "] " + ex.Message)
        Finally
            ' Back from the broadcast to the current monitor.
            If bIsBroadcast = True Then
                SetMonitorID(GetCurrentMonitorID())
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Test pattern text for the Colorimeter page.
    ''' </summary>
    Private Function GetTestPatternString(ByVal pattern As TestPattern_t) As String
        Select Case pattern
            Case TestPattern_t.Red
                Return RM.GetString("IDS_Red")
            Case TestPattern_t.Green
                Return RM.GetString("IDS_Green")
            Case TestPattern_t.Blue
                Return RM.GetString("IDS_Blue")
            Case TestPattern_t.External
                Return RM.GetString("IDS_External")
            Case Else
                ' Every value other than Red, Green, Blue and External reads as White.
                Return RM.GetString("IDS_White")
        End Select
    End Function
#End Region

#Region "Colorimeter"
    ''' <summary>
    ''' Measures the current monitor. The reading shown so far moves to the Last group; the new one
    ''' shows with the monitor ID and the pattern and level that Test pattern sent last.
    ''' </summary>
    Private Sub Label_fakeButton_CM_Measure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CM_Measure.Click
        Try
            If CheckProjectOpen() = False Then
                Return
            End If
            ' Measure checks with All, whereas Manual adjust checks only the colorimeter.
            CheckDeviceStatus(CheckDevice_t.All)

            i1d3Measure()

            ' The current group moves to Last before the new reading is written. Doing it the
            ' other way round would copy the new reading into both groups.
            m_CM_lTP = m_CM_cTP
            Me.L_sx_v_Lab.Text = Me.C_sx_v_Lab.Text
            Me.L_sy_v_Lab.Text = Me.C_sy_v_Lab.Text
            Me.L_L_v_Lab.Text = Me.C_L_v_Lab.Text
            Me.L_X_v_Lab.Text = Me.C_X_v_Lab.Text
            Me.L_Y_v_Lab.Text = Me.C_Y_v_Lab.Text
            Me.L_Z_v_Lab.Text = Me.C_Z_v_Lab.Text
            Me.CM_lIDValue_Lab.Text = Me.CM_cIDValue_Lab.Text
            Me.CM_lLevelValue_Lab.Text = Me.CM_cLevelValue_Lab.Text
            Me.CM_lTPValue_Lab.Text = GetTestPatternString(m_CM_lTP)

            ' m_LastPattern is converted back from ColorType to TestPattern_t for the label text.
            m_CM_cTP = CType(m_LastPattern, TestPattern_t)
            Me.C_sx_v_Lab.Text = Format(i1d3.sx, "0.0000")
            Me.C_sy_v_Lab.Text = Format(i1d3.sy, "0.0000")
            Me.C_L_v_Lab.Text = Format(i1d3.Lv, "0.0000")
            Me.C_X_v_Lab.Text = Format(i1d3.X, "0.0000")
            Me.C_Y_v_Lab.Text = Format(i1d3.Y, "0.0000")
            Me.C_Z_v_Lab.Text = Format(i1d3.Z, "0.0000")
            ' The ID shown is the current monitor, but the pattern and level come from the last
            ' Test pattern send, which may have gone to another monitor or to all of them.
            Me.CM_cIDValue_Lab.Text = GetCurrentMonitorID()
            Me.CM_cLevelValue_Lab.Text = m_LastLevel
            Me.CM_cTPValue_Lab.Text = GetTestPatternString(m_CM_cTP)
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
        Catch ex As Exception
            MsgBox("[i1d3 - " & CStr(199) & "] " + ex.Message)
        End Try
    End Sub
#End Region

#Region "Center Pattern"
    Private Sub CenterPattern_MenuItem_lay2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterPattern_MenuItem_lay2.Click
        CenterPattern_Frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Sends a center pattern index to the current monitor, or to ID 99 when isAll is set. Only
    ''' MyException is caught, and both ByRef arguments are read but never assigned.
    ''' </summary>
    Public Sub SetCenterPattern(ByRef centerPatternIndex As Integer, ByRef isAll As Boolean)

        Try
            If Me.m_TVWall_items(Me.m_CurrnetMonitorID).GetRS232Connect() = True Then
                Dim pattern As Short = 0
                ' Example: index 2 sends 2, while index 5 or -1 sends 0.
                If centerPatternIndex >= 0 And centerPatternIndex <= 3 Then
                    pattern = CShort(centerPatternIndex)
                End If

                If isAll = True Then
                    ' This sets m_CmdMonitorID directly, whereas Test pattern goes through
                    ' SetMonitorID(99).
                    Me.m_CmdMonitorID = 99
                End If
                Me.m_clsColorCalibration.clsComPortServ.SETFunction(pattern, cls_ColorCalibration.USER_CENTER_PATTERN)

                If isAll = True Then
                    SetMonitorID(1)
                End If
            Else

                If isAll = True Then
                    SetMonitorID(1)
                End If

                ' The ID is already reset at this point. The Catch below resets it again for isAll
                ' and then shows the message.
                Throw New MyException(MyException.Err_Class_t.RS232, 100)
            End If

        Catch ex As MyException

            If isAll = True Then
                SetMonitorID(1)
            End If


            MsgBox(ex.Err_Msg)
        End Try


    End Sub


#End Region

#Region "About Tool"
    Private Sub About_MenuItem_lay1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles About_MenuItem_lay1.Click
        AboutVenus.ShowDialog()
    End Sub
#End Region

#Region "TP_CT_IO"
    ''' <summary>
    ''' These handlers use Click, not CheckedChanged, so m_TP_CT changes only through a user click
    ''' or PerformClick, not when Checked is set in code.
    ''' </summary>
    Private Sub TP_CT_Cool_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TP_CT_Cool_RadioButton.Click
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Cool
    End Sub

    Private Sub TP_CT_Neutral_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TP_CT_Neutral_RadioButton.Click
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Neutral
    End Sub

    Private Sub TP_CT_Warm_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TP_CT_Warm_RadioButton.Click
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Warm
    End Sub

#End Region

End Class
