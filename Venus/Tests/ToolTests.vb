''' <summary>
''' Tool > Back up, Restore and Original gamut on the current monitor, against PanelSim.
''' </summary>
<Collection("Venus")>
Public Class ToolTests
    Private ReadOnly V As VenusFixture
    ''' <summary>
    ''' The warm selector is the matrix slot for reads and writes and, in WritePanel, the value
    ''' written to USER_CT_SELECT.
    ''' </summary>
    Private Const WARM As UShort = Global.Venus.cls_ColorCalibration.OSD_CTSelType.Warm

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    Private ReadOnly Property Port As Global.Venus.cls_ComPortServ
        Get
            Return V.Main.m_clsColorCalibration.clsComPortServ
        End Get
    End Property

    ''' <summary>Runs a Tool menu item, answering a file dialog with fileName and OK to the rest.</summary>
    Private Function Tool(ByVal item As ToolStripMenuItem, Optional ByVal fileName As String = "") As List(Of String)
        ' Answering runs the click on the UI thread and hands each modal form to AnswerFile, which
        ' types fileName into a file dialog or clicks OK on anything else; the result lists the
        ' forms' texts in order.
        Return V.Answering(Sub() item.PerformClick(), Sub(f) VenusFixture.AnswerFile(f, fileName))
    End Function

    ''' <summary>Monitor id's gains, the 3x3 matrix of the project's CT (6500 K, warm) and LUT entries 512..543.</summary>
    Private Function ReadPanel(ByVal id As Integer) As String
        Return V.Ui(Function()
                        V.Main.SetMonitorID(id)
                        ' m holds four rows of three; lut is sized 1024 so the read entries can
                        ' sit at their own indexes, which the string below takes from index 512.
                        Dim m(3, 2) As UShort, lut(1023) As ColorCalibration.sColor
                        Port.GET3x3MatrixFunction(WARM, m)
                        Port.GETGammaLUTFunction(512, 544, lut, 205, 31)
                        ' Gains (codes 9 to 11), matrix and LUT are joined with " | ", so two
                        ' equal results mean all three parts match.
                        Return String.Join(",", {9, 10, 11}.Select(Function(c) Port.GETFunction(c))) & " | " &
                               String.Join(",", m.Cast(Of UShort)()) & " | " &
                               String.Join(",", lut.Skip(512).Take(32).Select(Function(c) c.Red & "/" & c.Green & "/" & c.Blue))
                    End Function)
    End Function

    ''' <summary>Sets monitor id's gains to gain, the warm matrix to matrix and LUT entries 512..543 to lut, in the warm CT.</summary>
    Private Sub WritePanel(ByVal id As Integer, ByVal gain As Short, ByVal matrix(,) As UShort, ByVal lut As Integer)
        V.Ui(Sub()
                 V.Main.SetMonitorID(id)
                 Port.SETFunction(WARM, Global.Venus.cls_ColorCalibration.USER_CT_SELECT)
                 For c As Short = 9 To 11
                     ' Each gain code gets its own value: gain 100 writes 109, 110 and 111.
                     Port.SETFunction(gain + c, c)
                 Next
                 Port.SET3x3MatrixFunction(WARM, matrix)
                 Dim block(31) As ColorCalibration.sColor
                 For i As Integer = 0 To 31
                     ' Each channel has its own slope; with lut 8000, entry 31 is 8031/8062/8093.
                     block(i).Red = lut + i : block(i).Green = lut + 2 * i : block(i).Blue = lut + 3 * i
                 Next
                 Port.SETGammaLUTFunction(block, 512, 205, 31)
             End Sub)
    End Sub

    Private Function Backups(ByVal id As Integer) As String()
        ' The "_M" & id & "_" part keeps ids apart: id 1 matches a name containing "_M1_" but not
        ' one containing "_M10_".
        Return IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "Output"), "*_M" & id & "_*.lut")
    End Function

    <Fact>
    Public Sub RestoreBringsBackWhatTheBackupRead()
        V.NewProject(1, 1)
        V.ConnectAll()
        WritePanel(1, 100, {{250, 3, 1}, {2, 240, 4}, {1, 5, 230}, {0, 0, 0}}, 8000)
        Dim before As String = ReadPanel(1)
        Dim started As Date = Now.AddSeconds(-1)

        Assert.Contains(V.Main.RM.GetString("IDS_PopMsg_002"), Tool(V.Main.Backup_MenuItem_lay2))
        ' Single fails the test unless exactly one backup for monitor 1 was written since started,
        ' one second before the click.
        Dim file As String = Backups(1).Single(Function(f) IO.File.GetLastWriteTime(f) >= started)

        ' Different gains, matrix and LUT base, so the assertion below shows the panel really
        ' changed.
        WritePanel(1, 20, {{256, 0, 0}, {0, 256, 0}, {0, 0, 256}, {7, 8, 9}}, 100)
        Dim changed As String = ReadPanel(1)
        Assert.NotEqual(before, changed)
        ' A file that is not a backup is refused and nothing is sent.
        Dim seen = Tool(V.Main.Restore_MenuItem_lay2, IO.Path.Combine(Application.StartupPath, "Resource", "Venus.ini"))
        ' The filter drops empty texts and the file dialog's "Open" caption, leaving the refusal
        ' and then message 005, in that order.
        Assert.Equal({"[T202] " & V.Main.RM.GetString("IDS_ErrMsg_T_202"), V.Main.RM.GetString("IDS_PopMsg_005")}, seen.Where(Function(t) t <> "" And t <> "Open"))
        Assert.Equal(changed, ReadPanel(1))

        Assert.Contains(V.Main.RM.GetString("IDS_PopMsg_004"), Tool(V.Main.Restore_MenuItem_lay2, file))
        Assert.Equal(before, ReadPanel(1))
    End Sub

    <Fact>
    Public Sub BackupOfADisconnectedMonitorFailsWithoutAFile()
        V.NewProject(2, 2)
        V.ConnectAll()
        V.Ui(Sub() V.Main.SetMonitorID(4))
        Dim count As Integer = Backups(4).Length
        Dim seen = Tool(V.Main.Backup_MenuItem_lay2)
        Assert.Contains("[T100] " & V.Main.RM.GetString("IDS_ErrMsg_T_100"), seen)
        Assert.DoesNotContain(V.Main.RM.GetString("IDS_PopMsg_002"), seen)
        Assert.Equal(count, Backups(4).Length)
    End Sub

    <Fact>
    Public Sub OriginalGamutPutsBackTheIdentityMatrix()
        V.NewProject(1, 1)
        V.ConnectAll()
        WritePanel(1, 100, {{200, 10, 5}, {3, 210, 6}, {2, 4, 190}, {0, 0, 0}}, 8000)
        Assert.Contains(V.Main.RM.GetString("IDS_PopMsg_008"), Tool(V.Main.OriginalGamut_MenuItem_lay2))
        Dim m(3, 2) As UShort
        V.Ui(Sub() Port.GET3x3MatrixFunction(WARM, m))
        ' Cast enumerates the 4 x 3 array row by row, so the first nine values are rows 0 to 2;
        ' the fourth row is not checked.
        Assert.Equal({256, 0, 0, 0, 256, 0, 0, 0, 256}, m.Cast(Of UShort)().Take(9).Select(Function(x) CInt(x)))
    End Sub
End Class
