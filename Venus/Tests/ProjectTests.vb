''' <summary>
''' Creates, saves, opens and damages project files, and clicks tiles. It checks the tile list
''' m_TVWall_items, the controls of Panel_TVWall and the status panel labels. Tiles are kept by
''' monitor ID from 1, and slot 0 holds Nothing. A project file that fails to load must leave the
''' open project, its tiles and its labels as they were. The Exit test cancels the close so the
''' shared window stays up for the other tests.
''' </summary>
<Collection("Venus")>
Public Class ProjectTests
    Private ReadOnly V As VenusFixture

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    ''' <summary>
    ''' The file dialog that Open raises is answered with path. The returned list holds each text
    ''' seen. The damaged-file test skips the first entry and compares only the error after it.
    ''' </summary>
    Private Function OpenFile(ByVal path As String) As List(Of String)
        Return V.Answering(Sub() V.Main.OpenPrj_MenuItem_lay2.PerformClick(), Sub(f) VenusFixture.AnswerFile(f, path))
    End Function

    ''' <summary>The TV Wall tab, as the user picks it; another test may have left an Advance page open.</summary>
    Private Sub ShowWall()
        V.Ui(Sub() VenusFixture.Press(V.Main.Label_Tab_TVWall))
    End Sub

    ''' <summary>
    ''' A tile's title is its first Label child.
    ''' </summary>
    Private Shared Function TitleOf(ByVal tile As Control) As String
        Return tile.Controls.OfType(Of Label)().First().Text
    End Function

    <Fact>
    Public Sub NewProjectFillsTheWallAndTheStatusPanel()
        ' Only the project dialog opens, no message.
        Assert.Equal(V.Main.RM.GetString("IDS_Create_Project"), Assert.Single(V.NewProject(2, 3)))
        ShowWall()
        V.Ui(Sub()
                 Dim m = V.Main
                 Dim t = m.m_TVWall_items
                 ' Seven slots serve six monitors: index 0 is Nothing, so IDs 1 to 6 index the
                 ' list directly.
                 Assert.Equal(7, t.Count)
                 Assert.Null(t(0))
                 Assert.Equal(6, m.Panel_TVWall.Controls.Count)
                 For id As Integer = 1 To 6
                     Assert.True(t(id).Visible)
                     ' The expected title prefixes "00" to the ID, so monitor 6 gives "Monitor
                     ' 006". This holds for the single-digit IDs of this wall.
                     Assert.Equal(m.RM.GetString("IDS_Monitor") & " 00" & id, TitleOf(t(id)))
                 Next
                 ' Rows by columns: 4 starts the second row under 1; 3 ends the first row.
                 Assert.Equal(t(1).Left, t(4).Left)
                 ' In a 2 x 3 wall, tiles 1 to 3 form the first row and 4 to 6 the second. So 4 is
                 ' below 1 at the same Left, and 3 shares 1's Top.
                 Assert.True(t(4).Top > t(1).Top)
                 Assert.Equal(t(1).Top, t(3).Top)
                 Assert.True(t(3).Left > t(2).Left)
                 Assert.Equal("Wall2x3", m.States_PrjName_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_Enable"), m.States_TileEnable_v_Lab.Text)
                 Assert.Equal("2", m.States_Rows_v_Lab.Text)
                 Assert.Equal("3", m.States_Cols_v_Lab.Text)
                 Assert.Equal("D65", m.States_TarCT_v_Lab.Text)
                 Assert.Equal("2.2", m.States_TarGA_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_Auto"), m.States_TarBL_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_Disable"), m.States_GamutCalibration_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_Not_Calibration"), m.States_PrjStatus_v_Lab.Text)
                 Assert.Equal("1", m.States_ID_v_Lab.Text)
                 Assert.Equal(1, m.GetCurrentMonitorID())
             End Sub)
    End Sub

    <Fact>
    Public Sub SaveThenOpenBringsBackTheProjectAndTheTileResults()
        ' A GUID in the file name keeps the file apart from other runs in the temp folder.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "VenusTestA_" & Guid.NewGuid().ToString("N") & ".prj")
        Dim wrgb() As Global.ColorCalibration.sxy = {New Global.ColorCalibration.sxy With {.x = 0.3127, .y = 0.329}, New Global.ColorCalibration.sxy With {.x = 0.64, .y = 0.33},
                             New Global.ColorCalibration.sxy With {.x = 0.3, .y = 0.6}, New Global.ColorCalibration.sxy With {.x = 0.15, .y = 0.06}}
        Try
            ' The values given are target CT 9300, gamma 2.4, backlight 250 and gamut calibration
            ' 1, as the asserts after reopening show.
            V.NewProject(2, 3, "9300", "2.4", "250", 1)
            V.Ui(Sub()
                     V.Main.m_TVWall_items(5).SetCalStatus(Global.Venus.Venus.ProjectStatus_t.CalSuccess)
                     V.Main.m_TVWall_items(5).SetCalResult(wrgb)
                     V.Main.m_TVWall_items(2).SetCalStatus(Global.Venus.Venus.ProjectStatus_t.Fail)
                 End Sub)
            Dim seen = V.Answering(Sub() V.Main.SaveAs_MenuItem_lay2.PerformClick(), Sub(f) VenusFixture.AnswerFile(f, file))
            ' The last message after Save as is the saved message.
            Assert.Equal(V.Main.RM.GetString("IDS_PopMsg_006"), seen.Last())
            Assert.True(IO.File.Exists(file))

            ' A 1 x 1 project replaces the 2 x 3 one, so everything checked below must come from
            ' the file.
            V.NewProject(1, 1)
            OpenFile(file)
            V.Ui(Sub()
                     Dim m = V.Main
                     Assert.Equal("Wall2x3", m.m_cProjectName)
                     Assert.Equal(2, m.m_nRow)
                     Assert.Equal(3, m.m_nCol)
                     Assert.Equal(9300, m.m_nTargetCT)
                     Assert.Equal(2.4!, m.m_sTargetGamma)
                     Assert.Equal("250", m.m_cTargetBL)
                     Assert.Equal(1, m.m_nGamutCal)
                     Assert.Equal(7, m.m_TVWall_items.Count)
                     ' The target CT of 9300 is shown as D93.
                     Assert.Equal("D93", m.States_TarCT_v_Lab.Text)
                     Assert.Equal("250", m.States_TarBL_v_Lab.Text)
                     Assert.Equal(m.RM.GetString("IDS_Enable"), m.States_GamutCalibration_v_Lab.Text)
                     Assert.Equal(Global.Venus.Venus.ProjectStatus_t.NotCal, m.m_TVWall_items(1).GetCalStatus())
                     Assert.Equal(Global.Venus.Venus.ProjectStatus_t.Fail, m.m_TVWall_items(2).GetCalStatus())
                     Dim t5 = m.m_TVWall_items(5)
                     Assert.Equal(Global.Venus.Venus.ProjectStatus_t.CalSuccess, t5.GetCalStatus())
                     Dim r() As Global.ColorCalibration.sxy = t5.GetCalResult()
                     For j As Integer = 0 To 3
                         ' The saved chromaticities need only match to 4 decimal places.
                         Assert.Equal(wrgb(j).x, r(j).x, 4)
                         Assert.Equal(wrgb(j).y, r(j).y, 4)
                     Next
                     Dim shown = VenusFixture.AllControls(t5).OfType(Of Label)().Select(Function(l) l.Text).ToList()
                     Assert.Contains(m.RM.GetString("IDS_Calibrated"), shown)
                     ' The tile shows values to 3 decimals, so 0.3127 appears as "0.313" and 0.06
                     ' as "0.060".
                     Assert.Contains("0.313", shown)
                     Assert.Contains("0.060", shown)
                 End Sub)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub ADamagedProjectFileGivesItsErrorAndKeepsTheOpenProject()
        Dim notPrj As String = IO.Path.Combine(IO.Path.GetTempPath(), "VenusTestA_np.prj")
        Dim partPrj As String = IO.Path.Combine(IO.Path.GetTempPath(), "VenusTestA_part.prj")
        Try
            ' A file with no [Project] section must give P200.
            IO.File.WriteAllText(notPrj, "just some text" & vbLf)
            ' A whole [Project] section, but monitor 2 of the 1 x 2 wall is missing.
            IO.File.WriteAllText(partPrj, "[Project]" & vbLf & "Name=Part" & vbLf & "Rows=1" & vbLf & "Cols=2" & vbLf & "TargetCT=6500" & vbLf &
                                 "TargetGamma=2.2" & vbLf & "TargetBL=Auto" & vbLf & "GamutCal=0" & vbLf &
                                 "[Monitor001]" & vbLf & "Status=1" & vbLf & "Wx=0.3" & vbLf & "Wy=0.3" & vbLf & "Rx=0" & vbLf & "Ry=0" & vbLf &
                                 "Gx=0" & vbLf & "Gy=0" & vbLf & "Bx=0" & vbLf & "By=0" & vbLf)
            V.NewProject(2, 3)
            ' ToList takes a separate copy of the tile list, so the later compare shows the same
            ' tile objects are still in place.
            Dim items = V.Ui(Function() V.Main.m_TVWall_items.ToList())

            Assert.Equal({"[P200] " & V.Main.RM.GetString("IDS_ErrMsg_P_200")}, OpenFile(notPrj).Skip(1))
            Assert.Equal({"[P201] " & V.Main.RM.GetString("IDS_ErrMsg_P_201")}, OpenFile(partPrj).Skip(1))
            V.Ui(Sub()
                     Assert.Equal("Wall2x3", V.Main.m_cProjectName)
                     Assert.Equal("Wall2x3", V.Main.States_PrjName_v_Lab.Text)
                     Assert.Equal(2, V.Main.m_nRow)
                     ' The tile list must be element for element the same as before both failed
                     ' opens.
                     Assert.Equal(items, V.Main.m_TVWall_items)
                     Assert.Equal(6, V.Main.Panel_TVWall.Controls.Count)
                 End Sub)
        Finally
            IO.File.Delete(notPrj)
            IO.File.Delete(partPrj)
        End Try
    End Sub

    <Fact>
    Public Sub ClickingATileUpdatesTheStatusPanel()
        V.NewProject(2, 3)
        ShowWall()
        V.Ui(Sub()
                 Dim m = V.Main
                 ' The status is set before the click, so the panel picks up Fail when the tile is
                 ' selected.
                 m.m_TVWall_items(4).SetCalStatus(Global.Venus.Venus.ProjectStatus_t.Fail)
                 ' A click on the tile's title label selects the tile, as on the screen.
                 VenusFixture.Press(m.m_TVWall_items(4).Controls.OfType(Of Label)().First())
             End Sub)
        V.Ui(Sub()
                 Dim m = V.Main
                 Assert.Equal("4", m.States_ID_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_Fail"), m.States_PrjStatus_v_Lab.Text)
                 Assert.Equal(m.RM.GetString("IDS_False"), m.States_ContStatus_v_Lab.Text)
                 Assert.Equal(4, m.GetCurrentMonitorID())
                 ' Selecting the tile moves both the current monitor ID and the command monitor ID
                 ' to 4.
                 Assert.Equal(4, m.GetCmdMonitorID())
             End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Dim asked As Boolean = False
        ' The handler records that a close was attempted and cancels it.
        Dim keep As FormClosingEventHandler = Sub(s, e)
                                                  asked = True
                                                  e.Cancel = True
                                              End Sub
        ' The window is shared by every test, so the close is seen and refused.
        V.Ui(Sub() AddHandler V.Main.FormClosing, keep)
        Try
            V.Ui(Sub() V.Main.Exit_MenuItem_lay2.PerformClick())
        Finally
            ' The handler is removed even if the click throws, so closes after this test are not
            ' refused.
            V.Ui(Sub() RemoveHandler V.Main.FormClosing, keep)
        End Try
        Assert.True(asked)
        ' The window must still be visible after the refused close.
        Assert.True(V.Ui(Function() V.Main.Visible))
    End Sub
End Class
