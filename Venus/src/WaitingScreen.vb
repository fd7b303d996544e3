''' <summary>
''' Runs one long operation picked by Venus.m_UIWait_Status (backup, restore, original gamut or
''' connection) inside the form's Load handler, stores its success in the public bResult and then
''' closes the form. WaitingTimer animates a dot label and an eight-image logo while the form is up.
''' bResult stays False if the operation returns False, throws, or the status matches no case.
''' </summary>
Public NotInheritable Class WaitingScreen
    Public bResult As Boolean = False
    ''' <summary>
    ''' Starting at 5 makes the first tick reset the label to one dot, so the label cycles from one
    ''' to six dots.
    ''' </summary>
    Private nDotCnt As Integer = 5
    ''' <summary>
    ''' Incremented before use, so the first tick shows wait_2 and wait_8 wraps back to wait_1.
    ''' </summary>
    Private nDotPicCnt As Integer = 1

    Private Sub UI_UpdateString()
        PleaseWaitng.Font = New Font(Venus.RM.GetString("IDS_FontFamily"), 20.25!, FontStyle.Regular, GraphicsUnit.Point)
        PleaseWaitng.Text = Venus.RM.GetString("IDS_Please_waiting")
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Visible = False

    End Sub

    Private Sub WaitingScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            UI_UpdateString()

            ' Reset on every load so a result from an earlier showing is not reused.
            bResult = False
            Me.Visible = True
            WaitingTimer.Enabled = True

            With Venus
                Select Case .m_UIWait_Status
                    Case Venus.WaitStatus_t.Backup
                        If True = .SetBackup Then
                            bResult = True
                        End If

                    Case Venus.WaitStatus_t.Restore
                        ' SetRestore must return True before the form is shown and DoRestore runs,
                        ' and bResult becomes True only if both succeed.
                        If True = .SetRestore Then
                            Me.Show()
                            If True = .DoRestore Then
                                bResult = True
                            End If
                        End If

                    Case Venus.WaitStatus_t.OriginalGamut
                        If True = .DoOriginalGamut Then
                            bResult = True
                        End If

                    Case Venus.WaitStatus_t.Connect
                        If True = .DoConnection(.m_bIsConnectAll) Then
                            bResult = True
                        End If
                End Select
            End With
            WaitingTimer.Enabled = False
            Close()
        Catch ex As MyException
            MsgBox(ex.Err_Msg)
            Exit Sub
        Catch ex As Exception
            ' Exceptions other than MyException get a fixed prefix, while MyException shows only
            ' its own Err_Msg; either way Finally still stops the timer and closes the form.
            MsgBox("[O - " & CStr(199) & "] " & ex.Message)
            Exit Sub
        Finally
            WaitingTimer.Enabled = False
            Close()
        End Try
    End Sub

    Private Sub WaitingTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles WaitingTimer.Tick
        If nDotCnt < 5 Then
            DotLab.Text = DotLab.Text & "."
            nDotCnt = nDotCnt + 1
        Else
            DotLab.Text = "."
            nDotCnt = 0
        End If


        nDotPicCnt += 1
        If nDotPicCnt > 8 Then
            nDotPicCnt = 1
        End If
        Select Case nDotPicCnt
            Case 1
                Logo_PictureBox.BackgroundImage = My.Resources.wait_1
            Case 2
                Logo_PictureBox.BackgroundImage = My.Resources.wait_2
            Case 3
                Logo_PictureBox.BackgroundImage = My.Resources.wait_3
            Case 4
                Logo_PictureBox.BackgroundImage = My.Resources.wait_4
            Case 5
                Logo_PictureBox.BackgroundImage = My.Resources.wait_5
            Case 6
                Logo_PictureBox.BackgroundImage = My.Resources.wait_6
            Case 7
                Logo_PictureBox.BackgroundImage = My.Resources.wait_7
            Case 8
                Logo_PictureBox.BackgroundImage = My.Resources.wait_8
        End Select


    End Sub
End Class
