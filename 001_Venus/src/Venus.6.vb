Partial Public Class Venus
    Inherits System.Windows.Forms.Form

#Region "Enum"
    Public Enum ModelName_t As UInt16
        PH460 = 0
        PL460 = 9
    End Enum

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

    Public Enum TestPattern_t As Short
        White = 0
        Red = 1
        Green = 2
        Blue = 3
        External = 4
    End Enum

    Public Enum ProjectStatus_t As Short
        NotCal = 0
        CalSuccess = 1
        Fail = 2
    End Enum

    ''' <summary>
    ''' Members after UI_None count up from 1 in declaration order, so inserting or reordering one
    ''' renumbers every member after it. Blank lines do not affect the values.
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

#End Region

#Region "Controls"
#End Region

#Region "Color Calibration"
    Private Sub MA_BGain_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' CheckedChanged also fires on the button that loses its check, so work is only done for
        ' the one becoming checked.
        If Me.MA_BGain_RaBtn.Checked Then
            ' The maximum is 255 for gain and offset and 100 for brightness and contrast. The
            ' Integer is converted implicitly when assigned to Text.
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_B_Gain
            ' Exactly one of the eight flags is True, and its position identifies the control.
            ' Blue gain is fifth, blue offset sixth, brightness seventh and contrast eighth.
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, True, False, False, False)
        End If
    End Sub
    Private Sub MA_BOffset_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.MA_BOffset_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 255
            Me.MA_Value_TextBox.Text = m_B_Offset
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, True, False, False)
        End If
    End Sub

    Private Sub MA_Bri_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.MA_Bri_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 100
            Me.MA_Value_TextBox.Text = m_Brightness
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, False, True, False)
        End If
    End Sub

    Private Sub MA_Cont_RaBtn_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Me.MA_Cont_RaBtn.Checked Then
            Me.MA_ValueMax_v_Lab.Text = 100
            Me.MA_Value_TextBox.Text = m_Contrast
            UI_MA_RaBtn_CheckedChanged(False, False, False, False, False, False, False, True)
        End If
    End Sub
#End Region

#Region "Menu Setting"

    ''' <summary>
    ''' All three items are cleared first so exactly one ends up checked. Without this, the previous
    ''' language would stay ticked.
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

            ' Any unrecognised string, including an empty one, shows English as checked.
            Case Else
                Me.English_MenuItem_lay3.Checked = True

        End Select
    End Sub

    Private Sub English_MenuItem_lay3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles English_MenuItem_lay3.Click

        Dim lang As String = ""

        ' If the config cannot be written, the current m_Language is kept so that the interface
        ' text and the checked menu item still match what is stored.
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
    ''' <summary>
    ''' Each caption label forwards to its radio button, so clicking the text acts on the button
    ''' beside it.
    ''' </summary>
    Private Sub MA_Red_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_RGain_RaBtn.Select()
    End Sub

    Private Sub MA_Red_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_ROffset_RaBtn.Select()
    End Sub

    Private Sub MA_Green_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Green_Gain_Lab.Click
        Me.MA_GGain_RaBtn.Select()
    End Sub

    Private Sub MA_Green_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MA_Green_Offset_Lab.Click
        Me.MA_GOffset_RaBtn.Select()
    End Sub

    Private Sub MA_Blue_Gain_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_BGain_RaBtn.Select()
    End Sub

    Private Sub MA_Blue_Offset_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_BOffset_RaBtn.Select()
    End Sub

    Private Sub MA_Others_Brightness_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_Bri_RaBtn.Select()
    End Sub

    Private Sub MA_Others_Contrast_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.MA_Cont_RaBtn.Select()
    End Sub

    Private Sub TP_White_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_White_Lab.Click
        Me.TP_White_RaBtn.Select()
    End Sub

    Private Sub TP_Red_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Red_Lab.Click
        Me.TP_Red_RaBtn.Select()
    End Sub

    Private Sub TP_Green_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Green_Lab.Click
        Me.TP_Green_Btn.Select()
    End Sub

    Private Sub TP_Blue_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Blue_Lab.Click
        Me.TP_Blue_RaBtn.Select()
    End Sub

    ''' <summary>
    ''' The External label is paired with TP_None_RaBtn. No button is named for External.
    ''' </summary>
    Private Sub TP_External_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_External_Lab.Click
        Me.TP_None_RaBtn.Select()
    End Sub

    Private Sub TP_Single_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_Single_Lab.Click
        Me.TP_Single_RaBtn.Select()
    End Sub

    Private Sub TP_All_Lab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TP_All_Lab.Click
        Me.TP_All_RaBtn.Select()
    End Sub

    Private Sub TP_CT_Cool_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TP_CT_Cool_RadioButton.Select()
    End Sub

    Private Sub TP_CT_Neutral_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TP_CT_Neutral_RadioButton.Select()
    End Sub

    Private Sub TP_CT_Warm_Label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.TP_CT_Warm_RadioButton.Select()
    End Sub
#End Region

#Region "Tab Control"
    Private Sub Main_TabControl_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        ' Index 0 is the TV Wall tab, and every other index is treated as Advance. Both panels and
        ' labels are set every time so only one shows the selected look: the *_click image with
        ' dark grey text (57) against light grey (214) on the other.
        If e.TabPageIndex = 0 Then
            ' /////// TV Wall /////////
            Me.Panel_Tab_TVWall.BackgroundImage = My.Resources.tab_TV_Wall_click
            Me.Panel_Tab_Advance.BackgroundImage = My.Resources.tab_Advance

            Me.Label_Tab_TVWall.ForeColor = Color.FromArgb(CType(57, Byte), CType(57, Byte), CType(57, Byte))
            Me.Label_Tab_Advance.ForeColor = Color.FromArgb(CType(214, Byte), CType(214, Byte), CType(214, Byte))
        Else
            ' ////// Advance Tab /////////
            Me.Panel_Tab_TVWall.BackgroundImage = My.Resources.tab_TV_Wall
            Me.Panel_Tab_Advance.BackgroundImage = My.Resources.tab_Advance_click

            Me.Label_Tab_TVWall.ForeColor = Color.FromArgb(CType(214, Byte), CType(214, Byte), CType(214, Byte))
            Me.Label_Tab_Advance.ForeColor = Color.FromArgb(CType(57, Byte), CType(57, Byte), CType(57, Byte))
        End If

    End Sub
#End Region

#Region "Center Pattern"
    Private Sub CenterPatternToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterPattern_MenuItem_lay2.Click
        CenterPattern_Frm.ShowDialog()
    End Sub


    ''' <summary>
    ''' Both ByRef arguments are only read here. Only MyException is caught, so any other error,
    ''' such as m_CurrnetMonitorID being outside m_TVWall_items, reaches the caller.
    ''' </summary>
    Public Sub SetCenterPattern(ByRef centerPatternIndex As Integer, ByRef isAll As Boolean)

        Try
            If Me.m_TVWall_items(Me.m_CurrnetMonitorID).GetRS232Connect() = True Then
                Dim pattern As Short = 0
                ' Indexes outside 0 to 3, including negative ones, fall back to pattern 0 rather
                ' than failing.
                If centerPatternIndex >= 0 And centerPatternIndex <= 3 Then
                    pattern = CShort(centerPatternIndex)
                End If

                If isAll = True Then
                    ' m_CmdMonitorID is set to 99 only for the all-displays case, and before
                    ' SETFunction runs, so the broadcast target must be in place before the send.
                    Me.m_CmdMonitorID = 99
                End If
                ' &H20 is the function code passed to SETFunction, and pattern is its value.
                Me.m_clsColorCalibration.clsComPortServ.SETFunction(pattern, &H20)

                ' Every path that takes the isAll branch ends with SetMonitorID(1), including a
                ' successful send, a missing RS232 connection and a caught MyException.
                If isAll = True Then
                    SetMonitorID(1)
                End If
            Else

                If isAll = True Then
                    SetMonitorID(1)
                End If

                ' Raising here sends the no-connection case through the same Catch block that
                ' shows the message box.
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
    ''' m_TP_CT changes only on a click, so setting Checked from code does not update it.
    ''' </summary>
    Private Sub TP_CT_Cool_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Cool
    End Sub

    Private Sub TP_CT_Neutral_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Neutral
    End Sub

    Private Sub TP_CT_Warm_RadioButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.m_TP_CT = cls_ColorCalibration.OSD_CTSelType.Warm
    End Sub

#End Region

End Class
