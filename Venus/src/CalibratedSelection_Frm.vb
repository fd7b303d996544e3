''' <summary>
''' Lets the user pick which TV-wall unit to calibrate first, then starts colour calibration for it.
''' The mode passed to the constructor is kept in Sel_FirstCalMode. On load, that mode decides what
''' fills the list box, using "ID : nnn" entries for units 1 to m_nTVWallTotal: every unit in Noraml
''' mode, otherwise only units whose calibration status is Fail. Localized label text is applied
''' after the list is filled. The Set label passes the chosen ID to Venus.SetMonitorID, closes this
''' form and opens the calibration dialog. The fake-button labels change background on press and
''' release.
''' </summary>
Public Class CalibratedSelection_Frm

    Public Enum FirstCalMode_t
        Noraml = 0
        Fail = 1
    End Enum
    ''' <summary>
    ''' Defaults to Noraml, so the parameterless constructor lists every unit and only the overload
    ''' can change it.
    ''' </summary>
    Private Sel_FirstCalMode As FirstCalMode_t = FirstCalMode_t.Noraml

#Region "UI_UpdateString"
    ''' <summary>
    ''' Gives all three labels one shared 11.25-point font from the resource font family, then reads
    ''' each label's text by its resource key.
    ''' </summary>
    Private Sub UI_UpdateString()
        Dim fontsn As String = ""
        Dim fs As Single = 0.0!
        Dim i As Integer = 0

        '-- Set font
        fontsn = VENUS.RM.GetString("IDS_FontFamily")


        '-- Set font size
        fs = 11.25!

        '-- Set string
        Dim xfont As New Font(fontsn, fs, FontStyle.Regular, GraphicsUnit.Point)
        Dim labs() As Label = {Me.CS_SelFirstCal_Lab, _
                             Me.Label_fakeButton_CS_Set, _
                             Me.Label_fakeButton_CS_Exit _
                             }
        ' Each key here pairs by index with the label in labs, so both arrays must keep the same
        ' order and length.
        Dim ids() As String = {"IDS_FirstCal", _
                               "IDS_Set", _
                               "IDS_Exit" _
                               }
        Dim lab As Label = Nothing
        i = 0
        For i = 0 To labs.Length - 1
            lab = labs(i)
            lab.Font = xfont
            lab.Text = VENUS.RM.GetString(ids(i))
        Next i


    End Sub
#End Region

    Private Sub CalibratedSelection_Frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        CS_SelFirstCal_ListBox.Items.Clear()
        ' Units are numbered from 1, so m_TVWall_items is read at indexes 1 to m_nTVWallTotal.
        For i = 1 To Venus.m_nTVWallTotal
            If Sel_FirstCalMode = FirstCalMode_t.Noraml Then
                CS_SelFirstCal_ListBox.Items.Add("ID : " & Format(i, "000"))
            ElseIf Venus.m_TVWall_items(i).GetCalStatus = Venus.ProjectStatus_t.Fail Then
                CS_SelFirstCal_ListBox.Items.Add("ID : " & Format(i, "000"))
            End If
        Next
        UI_UpdateString()
    End Sub

    Private Sub Label_fakeButton_CS_Set_Click(sender As System.Object, e As System.EventArgs) Handles Label_fakeButton_CS_Set.Click
        If CS_SelFirstCal_ListBox.Items.Count = 0 Then
            Exit Sub
        End If
        ' When nothing is selected, the first listed unit is used.
        If CS_SelFirstCal_ListBox.SelectedIndex < 0 Then
            CS_SelFirstCal_ListBox.SelectedIndex = 0
        End If


        ' For example, "ID : 007" splits at the colon into "ID " and " 007". CInt of the second
        ' part gives 7, ignoring the padding spaces and leading zeros.
        Dim parts() As String = CS_SelFirstCal_ListBox.SelectedItem.Split(":")

        Venus.SetMonitorID(CInt(parts(1)))
        Me.Close()
        cls_ColorCalibration_frm.ShowDialog()
    End Sub

    Private Sub Label_fakeButton_CS_Set_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CS_Set.MouseDown
        ' Press and release swap the label's background so it looks like a button.
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_CS_Set_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CS_Set.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

    Private Sub Label_fakeButton_CS_Exit_Click(sender As System.Object, e As System.EventArgs) Handles Label_fakeButton_CS_Exit.Click
        Me.Close()
    End Sub


    Private Sub Label_fakeButton_CS_Exit_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CS_Exit.MouseDown
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_CS_Exit_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CS_Exit.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

    Sub New()

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。

    End Sub
    ''' <summary>
    ''' Lets the caller choose between listing every unit and listing only failed ones.
    ''' </summary>
    Sub New(ByVal FirstCalMode As FirstCalMode_t)

        ' 此為設計工具所需的呼叫。
        InitializeComponent()

        ' 在 InitializeComponent() 呼叫之後加入任何初始設定。
        Sel_FirstCalMode = FirstCalMode

    End Sub

End Class
