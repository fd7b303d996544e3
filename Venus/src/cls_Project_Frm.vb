''' <summary>
''' New-project dialog. On OK the values are kept in PrjName, Rows, Cols, TargetCT, TargetGamma,
''' TargetBL ("Auto" or a luminance in nits as text) and GamutCal (1 on, 0 off), and the dialog
''' returns DialogResult.OK; Cancel returns DialogResult.Cancel.
''' </summary>
Public Class cls_Project_Frm

    ''' <summary>
    ''' Monitor IDs are sent as two decimal digits and 99 addresses every monitor, so a wall holds
    ''' at most 98 monitors.
    ''' </summary>
    Private Const TVWALL_TOTAL_MAX As Integer = 98

    ''' <summary>
    ''' Load shows these defaults. OK overwrites them only after every check passes, so a rejected
    ''' OK leaves them as they were.
    ''' </summary>
    Private m_PrjName As String = ""
    Private m_Rows As Integer = 1
    Private m_Cols As Integer = 1
    Private m_TargetCT As Integer = 6500
    Private m_TargetGamma As Single = 2.2!
    ''' <summary>
    ''' "Auto" is kept in its invariant form, not the localized text. Load maps it to list index 0,
    ''' which shows the localized IDS_Auto entry.
    ''' </summary>
    Private m_TargetBL As String = "Auto"
    ''' <summary>
    ''' Load uses this directly as the gamut list index, so only 0 or 1 fit the two entries.
    ''' </summary>
    Private m_GamutCal As Integer = 0

#Region "Properties"
    ReadOnly Property PrjName() As String
        Get
            Return m_PrjName
        End Get
    End Property

    ReadOnly Property Rows() As Integer
        Get
            Return m_Rows
        End Get
    End Property

    ReadOnly Property Cols() As Integer
        Get
            Return m_Cols
        End Get
    End Property

    ReadOnly Property TargetCT() As Integer
        Get
            Return m_TargetCT
        End Get
    End Property

    ReadOnly Property TargetGamma() As Single
        Get
            Return m_TargetGamma
        End Get
    End Property

    ReadOnly Property TargetBL() As String
        Get
            Return m_TargetBL
        End Get
    End Property

    ReadOnly Property GamutCal() As Integer
        Get
            Return m_GamutCal
        End Get
    End Property
#End Region

#Region "UI_UpdateString"
    ''' <summary>
    ''' Load calls this first because it fills the backlight and gamut lists. Load then selects
    ''' index 0 in both, which needs those entries to exist.
    ''' </summary>
    Private Sub UI_UpdateString()
        Dim i As Integer = 0
        Dim xfont As New Font(Venus.RM.GetString("IDS_FontFamily"), 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        ' Each key pairs by index with the label in labs.
        Dim labs() As Label = {Me.PJ_Name_Lab, Me.PJ_TileMatrix_Lab, Me.PJ_Row_Lab, Me.PJ_Column_Lab, _
                             Me.PJ_TargetCT_Lab, Me.PJ_TargetGamma_Lab, Me.PJ_TargetBL_Lab, Me.PJ_GamutCal_Lab, _
                             Me.Label_fakeButton_PJ_OK, Me.Label_fakeButton_PJ_Cancel}
        Dim ids() As String = {"IDS_Project_Name", "IDS_Tile_Matrix", "IDS_Row", "IDS_Column", _
                               "IDS_Target_CT", "IDS_Target_Gamma", "IDS_Target_Backlight", "IDS_GamutCalibration", _
                               "IDS_OK", "IDS_Cancel"}
        For i = 0 To labs.Length - 1
            labs(i).Font = xfont
            labs(i).Text = Venus.RM.GetString(ids(i))
        Next i

        Dim ctrl() As Control = {PJ_Name_TextBox, PJ_Row_NumericUpDown, PJ_Column_NumericUpDown, PJ_TargetCT_ComboBox, _
                                 PJ_TargetGamma_ComboBox, PJ_TargetBL_ComboBox, PJ_GamutCal_ComboBox}
        For i = 0 To ctrl.Length - 1
            ctrl(i).Font = xfont
        Next i

        ' The backlight list holds only "Auto"; a luminance is typed in.
        PJ_TargetBL_ComboBox.Items.Clear()
        PJ_TargetBL_ComboBox.Items.Add(Venus.RM.GetString("IDS_Auto"))
        ' Index 0 is off (GamutCal 0) and index 1 on (GamutCal 1).
        PJ_GamutCal_ComboBox.Items.Clear()
        PJ_GamutCal_ComboBox.Items.Add(Venus.RM.GetString("IDS_Disable"))
        PJ_GamutCal_ComboBox.Items.Add(Venus.RM.GetString("IDS_Enable"))

        Me.Text = Venus.RM.GetString("IDS_Create_Project")
    End Sub
#End Region

    Private Sub cls_Project_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UI_UpdateString()
        PJ_Name_TextBox.Text = m_PrjName
        PJ_Row_NumericUpDown.Value = m_Rows
        PJ_Column_NumericUpDown.Value = m_Cols
        ' The CT and gamma lists are matched by text. CStr(6500) gives "6500" and Format(2.2,
        ' "0.0") gives "2.2".
        PJ_TargetCT_ComboBox.SelectedItem = CStr(m_TargetCT)
        PJ_TargetGamma_ComboBox.SelectedItem = Format(m_TargetGamma, "0.0")
        If m_TargetBL = "Auto" Then
            PJ_TargetBL_ComboBox.SelectedIndex = 0
        Else
            ' A typed luminance is shown as free text, since the list holds only the Auto entry.
            PJ_TargetBL_ComboBox.Text = m_TargetBL
        End If
        PJ_GamutCal_ComboBox.SelectedIndex = m_GamutCal
    End Sub

    Private Sub Label_fakeButton_PJ_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_PJ_OK.Click
        ' The text is read and trimmed once, then rewritten below into the form that is stored.
        Dim cBL As String = Trim(PJ_TargetBL_ComboBox.Text)
        Try
            If Trim(PJ_Name_TextBox.Text) = "" Then
                Throw New MyException(MyException.Err_Class_t.Project, 100)
            End If
            ' The product of the two counts is checked against the limit. For example, 7 x 14 = 98
            ' passes but 10 x 10 = 100 is rejected.
            If PJ_Row_NumericUpDown.Value * PJ_Column_NumericUpDown.Value > TVWALL_TOTAL_MAX Then
                Throw New MyException(MyException.Err_Class_t.Project, 101)
            End If
            ' The backlight is "Auto" or a whole positive luminance.
            If cBL = Venus.RM.GetString("IDS_Auto") OrElse cBL = "Auto" Then
                cBL = "Auto"
            ElseIf IsNumeric(cBL) AndAlso CInt(Val(cBL)) > 0 Then
                cBL = CStr(CInt(Val(cBL)))
            Else
                Throw New MyException(MyException.Err_Class_t.Project, 102)
            End If

            ' Every check has passed by here, so all seven values are stored together.
            m_PrjName = Trim(PJ_Name_TextBox.Text)
            m_Rows = CInt(PJ_Row_NumericUpDown.Value)
            m_Cols = CInt(PJ_Column_NumericUpDown.Value)
            m_TargetCT = CInt(PJ_TargetCT_ComboBox.SelectedItem)
            ' Val reads the selected gamma text, so "2.2" becomes 2.2.
            m_TargetGamma = CSng(Val(PJ_TargetGamma_ComboBox.SelectedItem))
            m_TargetBL = cBL
            ' Index 0 (Disable) stores 0 and index 1 (Enable) stores 1.
            m_GamutCal = PJ_GamutCal_ComboBox.SelectedIndex

            ' Setting DialogResult closes a dialog shown modally. When a check throws, this line
            ' is skipped and the dialog stays open for correction.
            Me.DialogResult = DialogResult.OK
        Catch ex As MyException
            ' Err_Msg carries the Project error text for codes 100 (empty name), 101 (too many
            ' monitors) or 102 (bad backlight).
            MsgBox(ex.Err_Msg)
        End Try
    End Sub

    Private Sub Label_fakeButton_PJ_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_PJ_Cancel.Click
        ' Cancel leaves the stored values unchanged.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The OK and Cancel labels act as buttons, shown pressed while the mouse is down and normal
    ''' again on release.
    ''' </summary>
    Private Sub Label_fakeButton_PJ_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_PJ_OK.MouseDown, Label_fakeButton_PJ_Cancel.MouseDown
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_PJ_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_PJ_OK.MouseUp, Label_fakeButton_PJ_Cancel.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

End Class
