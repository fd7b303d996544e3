''' <summary>
''' Swaps the background image of a Label so it can act as a button, choosing one of three color
''' styles by which shared method is called. Each method takes the label and a state value compared
''' against State_t and keeps no state of its own.
''' </summary>
Public Class ui_fakeButton

    ''' <summary>
    ''' Normal, Press and Hover are 0, 1 and 2; any other integer matches no Case and leaves the
    ''' label unchanged.
    ''' </summary>
    Public Enum State_t As Short
        Normal = 0
        Press
        Hover
    End Enum

#Region "Button Label Forground, Backgroud change Function"
    Public Shared Sub ChageFakeButtonBG_Gray(ByRef labelObj As Label, ByVal state As Integer)
        Select Case state
            Case State_t.Normal
                labelObj.Image = My.Resources.button_gray_bg_normal

            Case State_t.Press
                labelObj.Image = My.Resources.button_gray_bg_press

            ' Hover reuses the normal image, so hovering shows no visual change.
            Case State_t.Hover
                labelObj.Image = My.Resources.button_gray_bg_normal
        End Select
    End Sub

    Public Shared Sub ChageFakeButtonBG_LightPurple(ByRef labelObj As Label, ByVal state As Integer)
        Select Case state
            Case State_t.Normal
                labelObj.Image = My.Resources.button_light_purple_bg_normal

            Case State_t.Press
                labelObj.Image = My.Resources.button_light_purple_bg_press

            Case State_t.Hover
                labelObj.Image = My.Resources.button_light_purple_bg_normal
        End Select
    End Sub

    ''' <summary>
    ''' Only this style also sets ForeColor, dimming the text to gray while pressed and restoring
    ''' white otherwise.
    ''' </summary>
    Public Shared Sub ChageFakeButtonBG_Purple(ByRef labelObj As Label, ByVal state As Integer)
        Select Case state
            Case State_t.Normal
                labelObj.Image = My.Resources.button_purple_bg_normal
                labelObj.ForeColor = Color.White

            Case State_t.Press
                labelObj.Image = My.Resources.button_purple_bg_press
                labelObj.ForeColor = Color.FromArgb(192, 192, 192)

            Case State_t.Hover
                labelObj.Image = My.Resources.button_purple_bg_normal
                labelObj.ForeColor = Color.White
        End Select
    End Sub
#End Region

End Class
