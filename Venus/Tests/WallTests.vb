''' <summary>
''' The monitors on RS-232 against PanelSim (monitors 1-3 answer, 4 is silent): Connect to RS232,
''' Advance > Test pattern and Setting > Center pattern.
''' </summary>
<Collection("Venus")>
Public Class WallTests
    Private ReadOnly V As VenusFixture

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    ''' <summary>A 2 x 2 wall, all connected; monitor 1 is the current one.</summary>
    Private Sub ConnectedWall()
        ' A 2 x 2 project gives monitors 1 to 4; ConnectAll picks the All option, so each one is
        ' tried.
        V.NewProject(2, 2)
        V.ConnectAll()
    End Sub

    ''' <summary>Back on the TV Wall page, clicks a tile.</summary>
    Private Sub SelectTile(ByVal nID As Integer)
        V.Ui(Sub()
                 VenusFixture.Press(V.Main.Label_Tab_TVWall)
                 ' Press raises Click on the tile as a mouse click would, which makes that monitor
                 ' the current one.
                 VenusFixture.Press(V.Main.m_TVWall_items(nID))
             End Sub)
    End Sub

    <Fact>
    Public Sub ConnectAllShowsTheAnsweringMonitorsAndTheSilentOne()
        V.NewProject(2, 2)
        Dim texts = V.ConnectAll()
        V.Ui(Sub()
                 Dim m = V.Main
                 ' Only the connection dialog's caption is expected: connecting opens no message
                 ' box.
                 Assert.Equal({m.RM.GetString("IDS_Connect_to_RS232")}, texts.ToArray())
                 For nID As Integer = 1 To 3
                     Assert.True(m.m_TVWall_items(nID).GetRS232Connect(), "monitor " & nID)
                     Assert.Equal("VM55-0" & nID, m.m_TVWall_items(nID).GetModel_Name())
                     Assert.Equal(220, m.m_TVWall_items(nID).GetTargetLv())
                 Next
                 Assert.False(m.m_TVWall_items(4).GetRS232Connect())
                 Assert.Equal("-", m.m_TVWall_items(4).GetModel_Name())
                 ' The status panel follows the current monitor, 1.
                 Assert.Equal({m.m_cComPort, "VM55-01", m.RM.GetString("IDS_True")}, {m.States_ComPort_v_Lab.Text, m.States_Model_v_Lab.Text, m.States_ContStatus_v_Lab.Text})
                 Assert.True(m.Label_fakeButton_TestPattern.Enabled)
             End Sub)
    End Sub

    ''' <summary>
    ''' Red on monitor 1 first, so that monitor 2 must get its own colour, not the one sent last.
    ''' </summary>
    <Fact>
    Public Sub TestPatternReachesOnlyTheCurrentMonitor()
        ConnectedWall()
        ' Empty means no message box was seen, so the Set went through without an error.
        Assert.Empty(V.TestPattern(V.Main.TP_Red_RaBtn, "255"))
        SelectTile(2)
        Assert.Equal(2, V.Ui(Function() V.Main.GetCurrentMonitorID()))
        Assert.Empty(V.TestPattern(V.Main.TP_Red_RaBtn, "128"))

        ' Reg makes each monitor current in turn before reading; monitor 1 still at 255 shows the
        ' second Set did not reach it.
        Assert.Equal(0, V.Reg(2, &H12))     ' internal pattern on
        Assert.Equal(1, V.Reg(2, &H10))     ' red
        Assert.Equal(128, V.Reg(2, &H11))
        Assert.Equal(1, V.Reg(1, &H10))
        Assert.Equal(255, V.Reg(1, &H11))
    End Sub

    <Fact>
    Public Sub TestPatternToAllReachesEveryMonitorWithTheChosenCT()
        ConnectedWall()
        V.Ui(Sub()
                 VenusFixture.Press(V.Main.Label_Tab_Advance)
                 VenusFixture.Press(V.Main.Label_fakeButton_TestPattern)
                 ' Cool is the CT checked below as 0 in register 12 of each monitor.
                 VenusFixture.Press(V.Main.TP_CT_Cool_Label)
                 V.Main.TP_Green_Btn.Checked = True
                 V.Main.TP_All_RaBtn.Checked = True
                 V.Main.TP_Level_TextBox.Text = "100"
             End Sub)
        ' No message box is expected; the Set goes to monitors 1 to 3 because All is checked.
        Assert.Empty(V.Answering(Sub() VenusFixture.Press(V.Main.Label_fakeButton_TP_Set), Sub(f) VenusFixture.Click(f, "OK")))
        For nID As Integer = 1 To 3
            ' Internal pattern on, green, level 100, CT cool.
            Assert.Equal({0, 2, 100, 0}, {V.Reg(nID, &H12), V.Reg(nID, &H10), V.Reg(nID, &H11), V.Reg(nID, 12)})
        Next
    End Sub

    <Fact>
    Public Sub EmptyLevelIsRefusedAndNothingSent()
        ConnectedWall()
        ' Read before the attempt so the assertion at the end shows nothing was written.
        Dim before() As Integer = {V.Reg(1, &H10), V.Reg(1, &H11), V.Reg(1, &H12)}
        Dim colours() As RadioButton = {V.Main.TP_White_RaBtn, V.Main.TP_Red_RaBtn, V.Main.TP_Green_Btn, V.Main.TP_Blue_RaBtn}
        ' The colour follows the stored colour register: a stored 1 picks index 2, the green
        ' button, and 3 wraps to 0, white.
        Dim texts = V.TestPattern(colours((before(0) + 1) Mod 4), "")
        ' The expected text is built by MyException for test-pattern error 201 on the UI thread,
        ' and it must be the only form seen.
        Assert.Equal({V.Ui(Function() CStr(New Global.Venus.MyException(Global.Venus.MyException.Err_Class_t.TestPattern, 201).Err_Msg))}, texts.ToArray())
        Assert.Equal(before, {V.Reg(1, &H10), V.Reg(1, &H11), V.Reg(1, &H12)})
    End Sub

    <Fact>
    Public Sub CenterPatternToAllReachesEveryMonitor()
        ConnectedWall()
        Dim now() As Integer = {V.Reg(1, &H20), V.Reg(2, &H20), V.Reg(3, &H20)}
        ' The first of 1, 2, 3, 0 that no monitor shows now; with four candidates and three
        ' readings one always exists, e.g. {1, 1, 2} gives 3, so each later match proves a change.
        Dim nPattern As Integer = {1, 2, 3, 0}.First(Function(p) Not now.Contains(p))
        Dim texts = V.Answering(Sub() V.Main.CenterPattern_MenuItem_lay2.PerformClick(),
                                Sub(f)
                                    Dim cp = TryCast(f, Global.Venus.CenterPattern_Frm)
                                    If cp Is Nothing Then VenusFixture.Click(f, "OK") : Return
                                    ' The list is filled in enum order, so the index is the
                                    ' pattern value.
                                    cp.CP_Pattern_ComboBox.SelectedIndex = nPattern
                                    cp.CP_All_RadioButton.Checked = True
                                    ' Queued with BeginInvoke so Set and Exit run after this
                                    ' answer returns, from the dialog's own message loop rather
                                    ' than inside Answering's pass over the open forms.
                                    cp.BeginInvoke(Sub()
                                                       VenusFixture.Press(cp.Label_fakeButton_CP_Set)
                                                       VenusFixture.Press(cp.Label_fakeButton_CP_Exit)
                                                   End Sub)
                                End Sub)
        ' Only the dialog's caption is expected, so setting the pattern opened no message box.
        Assert.Equal({V.Main.RM.GetString("IDS_Center_pattern")}, texts.ToArray())
        For nID As Integer = 1 To 3
            Assert.Equal(nPattern, V.Reg(nID, &H20))
        Next
    End Sub
End Class
