''' <summary>
''' Shows a center pattern (cls_ColorCalibration.CenterPatternType_t) on the current monitor or on
''' all of them through Venus.SetCenterPattern. The dialog stays open until Exit.
''' </summary>
Public Class CenterPattern_Frm

    Private Sub UI_UpdateString()
        Dim i As Integer = 0
        ' One font, from the language's font family, is shared by the six controls and the pattern
        ' list.
        Dim xfont As New Font(Venus.RM.GetString("IDS_FontFamily"), 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        ' Each key pairs by index with the control in ctrls.
        Dim ctrls() As Control = {Me.CP_Pattern_Lab, Me.CP_Monitor_Lab, Me.CP_Single_RadioButton, Me.CP_All_RadioButton, _
                               Me.Label_fakeButton_CP_Set, Me.Label_fakeButton_CP_Exit}
        Dim ids() As String = {"IDS_Center_pattern", "IDS_Monitor", "IDS_Single", "IDS_All", _
                               "IDS_Set", "IDS_Exit"}
        ' ctrls and ids must stay the same length and order; the loop runs over ctrls, so a
        ' missing key throws.
        For i = 0 To ctrls.Length - 1
            ctrls(i).Font = xfont
            ctrls(i).Text = Venus.RM.GetString(ids(i))
        Next i
        CP_Pattern_ComboBox.Font = xfont

        Me.Text = Venus.RM.GetString("IDS_Center_pattern")
    End Sub

    Private Sub CenterPattern_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Kept before the list is refilled, since clearing the items drops the selection; on the
        ' first load it is -1 and Disable is chosen instead.
        Dim nSel As Integer = CP_Pattern_ComboBox.SelectedIndex

        UI_UpdateString()

        ' One item per CenterPatternType_t value, in value order, so the index is the pattern.
        CP_Pattern_ComboBox.Items.Clear()
        CP_Pattern_ComboBox.Items.AddRange([Enum].GetNames(GetType(cls_ColorCalibration.CenterPatternType_t)))
        ' Disable's value doubles as its index, so only that entry's caption is replaced by the
        ' translated text; the other patterns keep their enum names.
        CP_Pattern_ComboBox.Items(cls_ColorCalibration.CenterPatternType_t.Disable) = Venus.RM.GetString("IDS_Disable")
        If nSel < 0 Then
            nSel = cls_ColorCalibration.CenterPatternType_t.Disable
        End If
        CP_Pattern_ComboBox.SelectedIndex = nSel
    End Sub

    Private Sub Label_fakeButton_CP_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CP_Set.Click
        ' The index is sent as the pattern number itself, relying on the list order set in Load.
        Dim nPattern As Integer = CP_Pattern_ComboBox.SelectedIndex
        Dim bIsAll As Boolean = CP_All_RadioButton.Checked

        Venus.SetCenterPattern(nPattern, bIsAll)
    End Sub

    Private Sub Label_fakeButton_CP_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CP_Exit.Click
        Me.Close()
    End Sub

    Private Sub Label_fakeButton_CP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CP_Set.MouseDown, Label_fakeButton_CP_Exit.MouseDown
        ' Shared by Set and Exit: the pressed label turns gray until MouseUp restores it.
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_CP_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CP_Set.MouseUp, Label_fakeButton_CP_Exit.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

End Class
