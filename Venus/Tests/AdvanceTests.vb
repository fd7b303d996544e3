''' <summary>
''' The meter (Setting > Color meter), Advance > Colorimeter and Manual adjust, and the labels and
''' fake buttons that reach them, against PanelSim and the meter stand-in.
''' </summary>
<Collection("Venus")>
Public Class AdvanceTests
    ''' <summary>
    ''' The fixture comes from the "Venus" collection, so each test here drives the same main
    ''' window. What one test leaves behind, such as an open meter or a register value, is still
    ''' there for the next test.
    ''' </summary>
    Private ReadOnly V As VenusFixture

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    ''' <summary>
    ''' This is the answer handler passed to V.Answering for the forms an action raises: it presses
    ''' the form's OK button.
    ''' </summary>
    Private Shared Sub OK(ByVal f As Form)
        VenusFixture.Click(f, "OK")
    End Sub

    ''' <summary>Setting > Color meter > Open/Close i1D3; returns the message boxes seen.</summary>
    Private Function MeterMenu() As List(Of String)
        ' The menu item toggles the meter, so one call opens a closed meter and closes an open
        ' one. The list holds the message box texts that V.Answering collected while the click
        ' ran.
        Return V.Answering(Sub() V.Main.OpenI1D3_MenuItem_lay3.PerformClick(), AddressOf OK)
    End Function

    ''' <summary>A 2 x 2 wall, all connected, and the meter opened anew.</summary>
    Private Sub ConnectedWallAndMeter()
        V.NewProject(2, 2)
        V.ConnectAll()
        ' If an earlier test left the meter open, this first call closes it. The call asserted
        ' below then opens the meter and must show exactly the Opened message.
        If V.Ui(Function() V.Main.i1d3.IsOpen) Then MeterMenu()
        Assert.Equal({V.Main.RM.GetString("IDS_i1D3_Opened")}, MeterMenu().ToArray())
    End Sub

    Private Function Measure() As List(Of String)
        ' The Colorimeter page is selected with a plain UI call. Only the Measure press goes
        ' through V.Answering, because that press can raise message boxes, as
        ' MeasureWithTheMeterClosedOpensItFirst shows.
        V.Ui(Sub() VenusFixture.Press(V.Main.Label_fakeButton_Colorimeter))
        Return V.Answering(Sub() VenusFixture.Press(V.Main.Label_fakeButton_CM_Measure), AddressOf OK)
    End Function

    ''' <summary>Enters Advance > Manual adjust from the TV Wall page, as the page reads the monitor on entry.</summary>
    Private Sub ToManualAdjust()
        ' Pressing TV Wall first leaves any Advance page. The Manual adjust press is then a fresh
        ' entry, so the values shown are read from the monitor;
        ' SetDefaultRestoresGainsOffsetsBrightnessAndContrast relies on this to see contrast 77.
        V.Ui(Sub()
                 VenusFixture.Press(V.Main.Label_Tab_TVWall)
                 VenusFixture.Press(V.Main.Label_Tab_Advance)
                 VenusFixture.Press(V.Main.Label_fakeButton_ManualAdjust)
             End Sub)
    End Sub

    ''' <summary>Manual adjust: chooses an item, types a value and presses Set; returns the message boxes seen.</summary>
    Private Function MASet(ByVal item As RadioButton, ByVal value As String, ByVal bMeasure As Boolean) As List(Of String)
        ' All fields are set in one UI call before the press. The check box takes the inverse of
        ' bMeasure: True leaves "without measure" unchecked, and the MA_ reading labels that
        ' RedGainSetReachesThePanelAndMovesTheReading compares are filled.
        V.Ui(Sub()
                 item.Checked = True
                 V.Main.MA_Value_TextBox.Text = value
                 V.Main.MA_WithoutMesure_CheckBox.Checked = Not bMeasure
             End Sub)
        Return V.Answering(Sub() VenusFixture.Press(V.Main.Label_fakeButton_MA_Set), AddressOf OK)
    End Function

    ''' <summary>
    ''' The exception is built only to read its message. The expected text therefore follows the
    ''' current language and message table, not a copy kept in the test.
    ''' </summary>
    Private Function ErrText(ByVal c As Global.Venus.MyException.Err_Class_t, ByVal code As Integer) As String
        Return V.Ui(Function() CStr(New Global.Venus.MyException(c, code).Err_Msg))
    End Function

    <Fact>
    Public Sub MeasureShowsTheRedPatternAndKeepsTheLastReading()
        ConnectedWallAndMeter()
        ' Red 255 is measured first. Its luminance is kept as text, so the "last" label can later
        ' be compared with it character for character.
        Assert.Empty(V.TestPattern(V.Main.TP_Red_RaBtn, "255"))
        Assert.Empty(Measure())
        Dim cL255 As String = V.Ui(Function() V.Main.C_L_v_Lab.Text)
        ' Only a red pattern gives a chromaticity x above 0.6, which shows the pattern was on
        ' screen during the reading.
        Assert.True(CSng(V.Ui(Function() V.Main.C_sx_v_Lab.Text)) > 0.6)
        Assert.Empty(V.TestPattern(V.Main.TP_Red_RaBtn, "64"))
        Assert.Empty(Measure())
        V.Ui(Sub()
                 Dim m = V.Main
                 Assert.True(CSng(m.C_L_v_Lab.Text) < CSng(cL255))
                 ' The current-reading labels describe the second measurement: monitor 1, red,
                 ' level 64.
                 Assert.Equal({"1", m.RM.GetString("IDS_Red"), "64"}, {m.CM_cIDValue_Lab.Text, m.CM_cTPValue_Lab.Text, m.CM_cLevelValue_Lab.Text})
                 ' The last-reading labels now hold the first measurement, with level 255 and the
                 ' same luminance text. Each Measure moves the current reading into the
                 ' last-reading labels.
                 Assert.Equal({cL255, m.RM.GetString("IDS_Red"), "255"}, {m.L_L_v_Lab.Text, m.CM_lTPValue_Lab.Text, m.CM_lLevelValue_Lab.Text})
                 Assert.Equal(m.RM.GetString("IDS_Close_i1D3"), m.OpenI1D3_MenuItem_lay3.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub MeasureWithTheMeterClosedOpensItFirst()
        V.NewProject(2, 2)
        V.ConnectAll()
        If V.Ui(Function() V.Main.i1d3.IsOpen) Then MeterMenu()
        ' The meter is closed here, so Measure shows the retry message before the opened message.
        ' The order of the two is part of the assertion.
        Assert.Equal({V.Main.RM.GetString("IDS_i1D3_Retry"), V.Main.RM.GetString("IDS_i1D3_Opened")}, Measure().ToArray())
        Assert.True(V.Ui(Function() V.Main.i1d3.IsOpen))
        Assert.Equal("1", V.Ui(Function() V.Main.CM_cIDValue_Lab.Text))
    End Sub

    ''' <summary>
    ''' PanelSim's gain 128 is unity, so the reading drops from gain 255 to 200 on red at 128.
    ''' </summary>
    <Fact>
    Public Sub RedGainSetReachesThePanelAndMovesTheReading()
        ConnectedWallAndMeter()
        Assert.Empty(V.TestPattern(V.Main.TP_Red_RaBtn, "128"))
        ToManualAdjust()
        ' Gain 255 is set and measured first, as the reference for the lower gain.
        Assert.Empty(MASet(V.Main.MA_RGain_RaBtn, "255", True))
        Dim fL255 As Single = CSng(V.Ui(Function() V.Main.MA_L_v_Lab.Text))
        Assert.Empty(MASet(V.Main.MA_RGain_RaBtn, "200", True))
        V.Ui(Sub()
                 Dim m = V.Main
                 Assert.True(CSng(m.MA_L_v_Lab.Text) < fL255)
                 Assert.Equal("200", m.RG_Value_Lab.Text)
                 ' The point on the chart: 0.1 is 24 pixels from (15, 209), the 4-pixel dot centred.
                 Dim nX As Integer = 15 + CInt(CSng(m.MA_sx_v_Lab.Text) / 0.1 * 24)
                 Dim nY As Integer = 209 - CInt(CSng(m.MA_sy_v_Lab.Text) / 0.1 * 24)
                 Assert.Equal(Drawing.Color.Black.ToArgb(), DirectCast(m.MA_CIE1931_PictureBox.Image, Drawing.Bitmap).GetPixel(nX, nY).ToArgb())
             End Sub)
        ' The register that V.Reg reads for monitor 1's red gain must now hold 200, which shows
        ' the value left Venus and reached the panel.
        Assert.Equal(200, V.Reg(1, Global.Venus.cls_ColorCalibration.USER_R_GAIN))
        ' Back to unity gain, so that red does not clip in the calibrations that follow.
        V.Answering(Sub() VenusFixture.Press(V.Main.Label_fakeButton_MA_SetDefault), AddressOf OK)
    End Sub

    <Fact>
    Public Sub GainOutOfRangeIsRefusedAndNothingSent()
        V.NewProject(2, 2)
        V.ConnectAll()
        ' The meter is not opened in this test, and MASet is called with bMeasure False, so no
        ' reading is involved.
        ToManualAdjust()
        ' The register is read before the refused Set, so the test can show the value did not
        ' change.
        Dim nBefore As Integer = V.Reg(1, Global.Venus.cls_ColorCalibration.USER_R_GAIN)
        ' Gain 300 must give exactly one message: ManualAdjust error 301.
        Assert.Equal({ErrText(Global.Venus.MyException.Err_Class_t.ManualAdjust, 301)}, MASet(V.Main.MA_RGain_RaBtn, "300", False).ToArray())
        Assert.Equal(nBefore, V.Reg(1, Global.Venus.cls_ColorCalibration.USER_R_GAIN))
    End Sub

    <Fact>
    Public Sub SetDefaultRestoresGainsOffsetsBrightnessAndContrast()
        ' The same array drives both the writes and the read-back. Its order matches the labels
        ' checked at the end, and 77 is written to every code.
        Dim codes() As Short = {9, 6, 10, 7, 11, 8, 1, 2}
        V.NewProject(2, 2)
        V.ConnectAll()
        V.Ui(Sub()
                 ' Monitor 1 is selected before the raw SETFunction writes, because V.Reg reads
                 ' back monitor 1.
                 V.Main.SetMonitorID(1)
                 For Each nCode As Short In codes
                     V.Main.m_clsColorCalibration.clsComPortServ.SETFunction(77, nCode)
                 Next
             End Sub)
        ToManualAdjust()
        Assert.Equal("77", V.Ui(Function() V.Main.Contrast_Value_Lab.Text))
        Assert.Empty(V.Answering(Sub() VenusFixture.Press(V.Main.Label_fakeButton_MA_SetDefault), AddressOf OK))
        ' After Set default, the first six codes must read 128 and the last two must read 50.
        Assert.Equal({128, 128, 128, 128, 128, 128, 50, 50}, codes.Select(Function(c) V.Reg(1, c)).ToArray())
        V.Ui(Sub()
                 Dim m = V.Main
                 Assert.Equal({"128", "128", "128", "128", "128", "128", "50", "50"},
                              {m.RG_Value_Lab.Text, m.RO_Value_Lab.Text, m.GG_Value_Lab.Text, m.GO_Value_Lab.Text, m.BG_Value_Lab.Text, m.BO_Value_Lab.Text, m.Brightness_Value_Lab.Text, m.Contrast_Value_Lab.Text})
             End Sub)
    End Sub

    <Fact>
    Public Sub TabLabelsAndFakeButtonsSelectPagesAndShowPress()
        Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' OnMouseDown and OnMouseUp are protected members of Control, so they are called through
        ' reflection. This shows the press feedback without a real mouse.
        Dim raise = Sub(c As Control, name As String) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {mouse})
        V.Ui(Sub()
                 Dim m = V.Main
                 VenusFixture.Press(m.Label_Tab_TVWall)
                 Assert.Same(m.TabPage_TVWall, m.Main_TabControl.SelectedTab)
                 VenusFixture.Press(m.Label_Tab_Advance)
                 Assert.Same(m.TabPage_Adv_Colorimeter, m.Main_TabControl.SelectedTab)
                 ' A selected tab label is drawn in RGB 57, 57, 57.
                 Assert.Equal(Drawing.Color.FromArgb(57, 57, 57).ToArgb(), m.Label_Tab_Advance.ForeColor.ToArgb())
                 ' On an Advance page the Advance label keeps the page.
                 VenusFixture.Press(m.Label_fakeButton_TestPattern)
                 ' On the Test pattern page, the Advance label keeps Test pattern instead of going
                 ' to Colorimeter.
                 VenusFixture.Press(m.Label_Tab_Advance)
                 Assert.Same(m.TabPage_Adv_TestPattern, m.Main_TabControl.SelectedTab)

                 raise(m.Label_fakeButton_ManualAdjust, "OnMouseDown")
                 ' A pressed fake button turns gray 192, and on release it returns to white.
                 Assert.Equal(Drawing.Color.FromArgb(192, 192, 192).ToArgb(), m.Label_fakeButton_ManualAdjust.ForeColor.ToArgb())
                 raise(m.Label_fakeButton_ManualAdjust, "OnMouseUp")
                 Assert.Equal(Drawing.Color.White.ToArgb(), m.Label_fakeButton_ManualAdjust.ForeColor.ToArgb())
             End Sub)
    End Sub

    ''' <summary>
    ''' With no panel light to read the meter can't open: the i1d3 200 message, and the menu stays on Open.
    ''' </summary>
    <Fact>
    Public Sub MeterWithoutPanelLightStaysClosed()
        ' The panel light file is taken from PANELSIM_XYZ, or else PanelSim.xyz in the temp
        ' folder.
        Dim cLight As String = Environment.GetEnvironmentVariable("PANELSIM_XYZ")
        If String.IsNullOrEmpty(cLight) Then cLight = IO.Path.Combine(IO.Path.GetTempPath(), "PanelSim.xyz")
        ' The meter is closed first, so the menu call below is an attempt to open it.
        If V.Ui(Function() V.Main.i1d3.IsOpen) Then MeterMenu()
        ' Moving the file away removes the light the meter reads.
        IO.File.Move(cLight, cLight & ".away")
        Try
            Assert.Equal({ErrText(Global.Venus.MyException.Err_Class_t.i1d3, 200)}, MeterMenu().ToArray())
            V.Ui(Sub()
                     Assert.False(V.Main.i1d3.IsOpen)
                     Assert.Equal(V.Main.RM.GetString("IDS_Open_i1D3"), V.Main.OpenI1D3_MenuItem_lay3.Text)
                     Assert.False(V.Main.OpenI1D3_MenuItem_lay3.Checked)
                 End Sub)
        Finally
            ' If the light file has been written again meanwhile, the aside copy is deleted.
            ' Otherwise it is moved back. File.Move throws when the target already exists.
            If IO.File.Exists(cLight) Then IO.File.Delete(cLight & ".away") Else IO.File.Move(cLight & ".away", cLight)
        End Try
    End Sub
End Class
