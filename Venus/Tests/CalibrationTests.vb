''' <summary>
''' TV Wall > Calibrate one / Calibrate all through the calibration window, against PanelSim.
''' </summary>
<Collection("Venus")>
Public Class CalibrationTests
    Private ReadOnly V As VenusFixture

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    ''' <summary>
    ''' Opens the wall, connects it and opens the meter, then selects monitor ID.
    ''' </summary>
    Private Sub Setup(ByVal rows As Integer, ByVal cols As Integer, ByVal id As Integer, Optional ByVal gamut As Integer = 0, Optional ByVal backlight As String = "Auto")
        V.NewProject(rows, cols, backlight:=backlight, gamut:=gamut)
        V.ConnectAll()
        If Not V.Ui(Function() V.Main.i1d3.IsOpen) Then
            V.Answering(Sub() V.Main.OpenI1D3_MenuItem_lay3.PerformClick(), Sub(f) VenusFixture.Click(f, "OK"))
        End If
        V.Ui(Sub() V.Main.SetMonitorID(id))
    End Sub

    ''' <summary>
    ''' Presses button (Calibrate one or all) and answers as the operator: Run in the calibration
    ''' window (closing it when the run is over), the first listed monitor in the selection, Yes to
    ''' the sensor placement and to going on with the next monitor, No to waiting for warm-up, OK to
    ''' the rest; onForm may answer a form first (True when it did).
    ''' </summary>
    Private Function Calibrate(ByVal button As Label, Optional ByVal onForm As Func(Of Form, Boolean) = Nothing) As List(Of String)
        Dim RM = V.Main.RM
        Return V.Answering(Sub() VenusFixture.Press(button),
                           Sub(f)
                               If onForm IsNot Nothing AndAlso onForm(f) Then Return
                               If TypeOf f Is Global.Venus.WaitingScreen Then Return ' it closes itself
                               Dim c = TryCast(f, Global.Venus.cls_ColorCalibration_frm)
                               Dim s = TryCast(f, Global.Venus.CalibratedSelection_Frm)
                               Dim t As String = VenusFixture.TextOf(f)
                               If c IsNot Nothing Then
                                   c.BeginInvoke(Sub()
                                                     VenusFixture.Press(c.Label_fakeButton_CF_Run)
                                                     c.Close()
                                                 End Sub)
                               ElseIf s IsNot Nothing Then
                                   s.BeginInvoke(Sub() VenusFixture.Press(s.Label_fakeButton_CS_Set))
                               ElseIf t.StartsWith(RM.GetString("IDS_WarmUpTime_001")) Then
                                   VenusFixture.Click(f, "No")
                               ElseIf t.StartsWith(RM.GetString("IDS_CalMsg_O_002")) Or t = RM.GetString("IDS_CalMsg_F_ALUT_005") Then
                                   VenusFixture.Click(f, "Yes")
                               Else
                                   VenusFixture.Click(f, "OK")
                               End If
                           End Sub, 600)
    End Function

    ''' <summary>A value of Resource\Venus.ini beside the exe.</summary>
    Private Shared Function Ini(ByVal section As String, ByVal key As String) As Single
        Dim all As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Resource", "Venus.ini"))
        Dim body As String = all.Substring(all.IndexOf("[" & section & "]"))
        Return Single.Parse(Text.RegularExpressions.Regex.Match(body, "(?m)^" & key & "=(\S+)").Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>White x,y at full level that monitor id shows in the CT on screen, read by Venus's meter.</summary>
    Private Function MeasureWhite(ByVal id As Integer) As Single()
        Return V.Ui(Function()
                        Dim m = V.Main
                        m.SetMonitorID(id)
                        m.m_clsColorCalibration.clsComPortServ.PatternOut(0, 255)
                        m.i1d3Measure()
                        Return New Single() {m.i1d3.sx, m.i1d3.sy}
                    End Function)
    End Function

    ''' <summary>Tile Calibrated with W/R/G/B, and white (tile and a new reading) within the CT check tolerance.</summary>
    Private Sub AssertCalibrated(ByVal id As Integer)
        Dim tolX As Single = Ini("CT check info", "CTCheckErrorRangeX"), tolY As Single = Ini("CT check info", "CTCheckErrorRangeY")
        Dim x As Single = Ini("CT6500", "x"), y As Single = Ini("CT6500", "y")
        Dim item = V.Main.m_TVWall_items(id)
        Assert.Equal(Global.Venus.Venus.ProjectStatus_t.CalSuccess, item.GetCalStatus())
        Dim wrgb() As ColorCalibration.sxy = item.GetCalResult()
        Assert.InRange(wrgb(0).x, x - tolX, x + tolX)
        Assert.InRange(wrgb(0).y, y - tolY, y + tolY)
        Assert.InRange(wrgb(1).x, 0.6F, 0.7F)
        Assert.InRange(wrgb(2).y, 0.55F, 0.65F)
        Assert.InRange(wrgb(3).y, 0.03F, 0.1F)
        Dim w() As Single = MeasureWhite(id)
        Assert.InRange(w(0), x - tolX, x + tolX)
        Assert.InRange(w(1), y - tolY, y + tolY)
    End Sub

    <Fact>
    Public Sub CalibrateOneBringsAnOffTargetWhiteToTheTarget()
        ' With gamut calibration on, so the gamut step runs too.
        Setup(1, 1, 1, gamut:=1)
        ' Native white (linear LUT of the custom CT that calibration starts from) is off target.
        V.Ui(Sub() V.Main.m_clsColorCalibration.clsComPortServ.SETFunction(3, Global.Venus.cls_ColorCalibration.USER_CT_SELECT))
        Dim native() As Single = MeasureWhite(1)
        Assert.True(Math.Abs(native(0) - Ini("CT6500", "x")) > 0.003 Or Math.Abs(native(1) - Ini("CT6500", "y")) > 0.003)
        Dim started As Date = Now.AddSeconds(-1)

        Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne)

        Assert.Contains(V.Main.RM.GetString("IDS_Cal_Done"), seen)
        AssertCalibrated(1)
        Assert.Equal(V.Main.RM.GetString("IDS_Calibrated"), V.Ui(Function() V.Main.States_PrjStatus_v_Lab.Text))
        For Each pattern As String In {"Log/Wall1x1_*_M01_Log.txt", "Log/Wall1x1_*_RawData.csv", "Gamma/Wall1x1_*.txt", "Gamma/Wall1x1_*_Gamma.csv"}
            Dim files = IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, IO.Path.GetDirectoryName(pattern)), IO.Path.GetFileName(pattern))
            Assert.Contains(files, Function(f) IO.File.GetLastWriteTime(f) >= started)
        Next
    End Sub

    <Fact>
    Public Sub GamutOnFinishesAMonitorThatCannotAdjustItsGamut()
        Setup(1, 1, 1, gamut:=1)
        Dim saved As Integer = V.Main.m_SupportGamutAdj
        V.Main.m_SupportGamutAdj = 2
        Try
            Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne)
            Assert.Contains(V.Main.RM.GetString("IDS_Cal_Done"), seen)
            Assert.Equal(Global.Venus.Venus.ProjectStatus_t.CalSuccess, V.Main.m_TVWall_items(1).GetCalStatus())
        Finally
            V.Main.m_SupportGamutAdj = saved
        End Try
    End Sub

    <Fact>
    Public Sub CalibrateAllCalibratesEveryMonitorOfTheWall()
        Setup(1, 2, 1)
        Dim seen = Calibrate(V.Main.Label_fakeButton_CalAll)
        Assert.Contains(V.Main.RM.GetString("IDS_CalMsg_F_ALUT_005"), seen)
        AssertCalibrated(1)
        AssertCalibrated(2)
    End Sub

    <Fact>
    Public Sub CancelStopsTheRunAndMarksTheMonitorFailed()
        Setup(1, 1, 1)
        Dim RM = V.Main.RM
        ' Cancel is pressed as the operator confirms the sensor placement.
        Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne,
                             Function(f)
                                 If Not VenusFixture.TextOf(f).StartsWith(RM.GetString("IDS_CalMsg_O_002")) Then Return False
                                 VenusFixture.Click(f, "Yes")
                                 Dim c = Application.OpenForms.OfType(Of Global.Venus.cls_ColorCalibration_frm)().First()
                                 c.BeginInvoke(Sub() VenusFixture.Press(c.Label_fakeButton_CF_Cancel))
                                 Return True
                             End Function)
        Assert.Contains("[C999] " & RM.GetString("IDS_ErrMsg_C_999"), seen)
        Assert.DoesNotContain(RM.GetString("IDS_Cal_Done"), seen)
        Assert.Equal(Global.Venus.Venus.ProjectStatus_t.Fail, V.Main.m_TVWall_items(1).GetCalStatus())
    End Sub

    <Fact>
    Public Sub SilentMonitorFailsWithItsRS232Message()
        Setup(2, 2, 4)
        Dim RM = V.Main.RM
        ' Venus offers the connection again; the operator connects the current monitor.
        Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne,
                             Function(f)
                                 Dim c = TryCast(f, Global.Venus.Connection_Frm)
                                 If c Is Nothing Then Return False
                                 c.CN_Single_RadioButton.Checked = True
                                 VenusFixture.Press(c.Label_fakeButton_CN_Connect)
                                 Return True
                             End Function)
        Assert.Contains("[RS232 - 100] " & RM.GetString("IDS_ErrMsg_RS232_100"), seen)
        Assert.Equal(Global.Venus.Venus.ProjectStatus_t.Fail, V.Main.m_TVWall_items(4).GetCalStatus())
    End Sub

    <Fact>
    Public Sub WhiteThatMissesTheCTCheckFailsWithC501()
        Setup(1, 1, 1)
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "Resource", "Venus.ini")
        Dim saved As String = IO.File.ReadAllText(ini)
        ' No reading is within a tolerance of 0.
        IO.File.WriteAllText(ini, Text.RegularExpressions.Regex.Replace(saved, "(?m)^CTCheckErrorRangeX=[^\r\n]*", "CTCheckErrorRangeX=0"))
        Try
            Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne)
            Assert.Contains("[C501] " & V.Main.RM.GetString("IDS_ErrMsg_C_501"), seen)
            Assert.Equal(Global.Venus.Venus.ProjectStatus_t.Fail, V.Main.m_TVWall_items(1).GetCalStatus())
        Finally
            IO.File.WriteAllText(ini, saved)
        End Try
    End Sub

    <Fact>
    Public Sub ManualBacklightBelowTheLowestLevelFailsWithC121()
        ' Monitor 1 gives about 60 cd/m2 at the lowest PWM level the search may set.
        Setup(1, 1, 1, backlight:="40")
        Dim seen = Calibrate(V.Main.Label_fakeButton_CalOne)
        Assert.Contains("[C121] " & V.Main.RM.GetString("IDS_ErrMsg_C_121"), seen)
        Assert.Equal(Global.Venus.Venus.ProjectStatus_t.Fail, V.Main.m_TVWall_items(1).GetCalStatus())
    End Sub

    <Fact>
    Public Sub WarmUpWindowOpensForAMonitorThatWarmedUpMeanwhile()
        Setup(1, 1, 1)
        Dim saved As Integer = V.Main.m_WarmUpTime
        ' Monitor 1 has been on for 28 minutes or more; the question was asked at 0.
        V.Main.m_WarmUpTime = 20
        Dim p As Global.Venus.Progress_Frm = Nothing
        Try
            ' The window closes itself at its first reading, 20 s on.
            V.Answering(Sub() V.Main.CheckWarmUpTime(0),
                        Sub(f)
                            p = TryCast(f, Global.Venus.Progress_Frm)
                            If p Is Nothing Then VenusFixture.Click(f, "Yes")
                        End Sub)
            Assert.Equal(20, V.Ui(Function() p.PF_ProgressBar.Value))
        Finally
            V.Main.m_WarmUpTime = saved
        End Try
    End Sub
End Class
