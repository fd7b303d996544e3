''' <summary>
''' Chooses the RS-232 port and whether every monitor or only the current one is connected.
''' Connect stores the port in Venus.m_cComPort and runs Venus.SetConnection.
''' </summary>
Public Class Connection_Frm

    Private m_bIsConnectAll As Boolean = True

    Private Sub UI_UpdateString()
        Dim i As Integer = 0
        Dim xfont As New Font(Venus.RM.GetString("IDS_FontFamily"), 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        ' Each key pairs by index with the control in ctrls.
        Dim ctrls() As Control = {Me.CN_ComPort_Lab, Me.CN_Method_Lab, Me.CN_All_RadioButton, Me.CN_Single_RadioButton, _
                               Me.Label_fakeButton_CN_Connect, Me.Label_fakeButton_CN_Cancel}
        Dim ids() As String = {"IDS_ComPort", "IDS_Connect_Method", "IDS_All", "IDS_Single", _
                               "IDS_Connect", "IDS_Cancel"}
        For i = 0 To ctrls.Length - 1
            ctrls(i).Font = xfont
            ctrls(i).Text = Venus.RM.GetString(ids(i))
        Next i
        CN_ComPort_ComboBox.Font = xfont

        Me.Text = Venus.RM.GetString("IDS_Connect_to_RS232")
    End Sub

    Private Sub Connection_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UI_UpdateString()

        ' The ports this machine reports, plus the one from the settings, which is selected.
        CN_ComPort_ComboBox.Items.Clear()
        CN_ComPort_ComboBox.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If Venus.m_cComPort <> "" Then
            If Not CN_ComPort_ComboBox.Items.Contains(Venus.m_cComPort) Then
                CN_ComPort_ComboBox.Items.Add(Venus.m_cComPort)
            End If
            CN_ComPort_ComboBox.SelectedItem = Venus.m_cComPort
        ElseIf CN_ComPort_ComboBox.Items.Count > 0 Then
            CN_ComPort_ComboBox.SelectedIndex = 0
        End If

        CN_All_RadioButton.Checked = m_bIsConnectAll
        CN_Single_RadioButton.Checked = Not m_bIsConnectAll
    End Sub

    Private Sub Label_fakeButton_CN_Connect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CN_Connect.Click
        Venus.m_cComPort = Trim(CN_ComPort_ComboBox.Text)
        Venus.SetConnection(CN_All_RadioButton.Checked)
        Me.Close()
    End Sub

    Private Sub Label_fakeButton_CN_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_CN_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Label_fakeButton_CN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CN_Connect.MouseDown, Label_fakeButton_CN_Cancel.MouseDown
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_CN_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_CN_Connect.MouseUp, Label_fakeButton_CN_Cancel.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

    Sub New(ByVal bIsConnectAll As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_bIsConnectAll = bIsConnectAll

    End Sub

End Class
