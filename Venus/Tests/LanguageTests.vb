''' <summary>
''' Switches the interface language through the menu and checks the window texts, the resource
''' manager in use, and the Language value written to Venus.ini. One test replaces the settings file
''' with a directory to show that a failed write leaves the language unchanged. The About dialog is
''' read before and after a switch. Each test returns to English in a Finally block, because the
''' main window is shared with the other test classes.
''' </summary>
<Collection("Venus")>
Public Class LanguageTests
    Private ReadOnly V As VenusFixture
    ''' <summary>
    ''' This is the settings file beside the exe. StoredLanguage reads it, and
    ''' AnUnwritableSettingsFileKeepsTheLanguage moves it aside.
    ''' </summary>
    Private ReadOnly m_IniFile As String = IO.Path.Combine(Application.StartupPath, "Resource", "Venus.ini")

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    ''' <summary>The language a new start would read, as Venus_Load reads it.</summary>
    Private Function StoredLanguage() As String
        Return V.Ui(Function() V.Main.GetIniInfo("Setting", "Language", m_IniFile))
    End Function

    Private Sub BackToEnglish()
        V.Ui(Sub() V.Main.English_MenuItem_lay3.PerformClick())
    End Sub

    <Fact>
    Public Sub TraditionalChineseAndBackChangeTheWindowAndAreKept()
        V.NewProject(1, 2)
        ' The pattern name the Colorimeter page shows (another test may have measured).
        Dim pattern As String = V.Ui(Function() {"IDS_White", "IDS_Red", "IDS_Green", "IDS_Blue", "IDS_External"}.First(Function(k) V.Main.RM.GetString(k) = V.Main.CM_cTPValue_Lab.Text))
        Try
            For Each lang As String In {"zh-TW", "en-US"}
                Dim l As String = lang
                V.Ui(Sub()
                         Dim m = V.Main
                         If l = "zh-TW" Then m.TraditionalChinese_MenuItem_lay3.PerformClick() Else m.English_MenuItem_lay3.PerformClick()
                         ' TW and US are the two resource managers. RM must be the very same
                         ' object, not an equal copy.
                         Dim rm = If(l = "zh-TW", m.TW, m.US)
                         Assert.Equal(l, m.m_Language)
                         Assert.Same(rm, m.RM)
                         Assert.Equal(l = "zh-TW", m.TraditionalChinese_MenuItem_lay3.Checked)
                         Assert.Equal(l = "en-US", m.English_MenuItem_lay3.Checked)
                         Assert.Equal(rm.GetString("IDS_File"), m.File_MenuItem_lay1.Text)
                         Assert.Equal(rm.GetString("IDS_Traditional_Chinese"), m.TraditionalChinese_MenuItem_lay3.Text)
                         Assert.Equal(rm.GetString("IDS_Project_Name"), m.States_PrjName_Lab.Text)
                         Assert.Equal(rm.GetString("IDS_Calibration_All"), m.Label_fakeButton_CalAll.Text)
                         Dim tile = m.m_TVWall_items(1).Controls.OfType(Of Label)().Select(Function(x) x.Text).ToList()
                         ' The tile's labels are read in control order: the title with a
                         ' three-digit ID, then the status.
                         Assert.Equal({rm.GetString("IDS_Monitor") & " 001", rm.GetString("IDS_Not_Calibration")}, tile)
                         ' Values shown before the switch follow it too.
                         Assert.Equal(rm.GetString("IDS_Not_Calibration"), m.States_PrjStatus_v_Lab.Text)
                         Assert.Equal(rm.GetString("IDS_Auto"), m.States_TarBL_v_Lab.Text)
                         Assert.Equal(rm.GetString("IDS_Disable"), m.States_GamutCalibration_v_Lab.Text)
                         Assert.Equal(rm.GetString("IDS_False"), m.States_ContStatus_v_Lab.Text)
                         Assert.Equal(rm.GetString("IDS_External"), m.States_Source_v_Lab.Text)
                         Assert.Equal(rm.GetString(pattern), m.CM_cTPValue_Lab.Text)
                     End Sub)
                ' After each switch the file holds the language code, so the next start reads the
                ' chosen language.
                Assert.Equal(l, StoredLanguage())
            Next
        Finally
            BackToEnglish()
        End Try
    End Sub

    <Fact>
    Public Sub AnUnwritableSettingsFileKeepsTheLanguage()
        Dim aside As String = m_IniFile & ".aside"
        ' The stored language is English first, so the final check can tell a refused write from
        ' no write.
        BackToEnglish()
        ' A directory in the file's place can't be written.
        IO.File.Move(m_IniFile, aside)
        Try
            ' A directory with the file's name makes the save fail.
            IO.Directory.CreateDirectory(m_IniFile)
            V.Ui(Sub()
                     Dim m = V.Main
                     m.TraditionalChinese_MenuItem_lay3.PerformClick()
                     ' After the failed write, the language, the resource manager and both menu
                     ' checks must still be English.
                     Assert.Equal("en-US", m.m_Language)
                     Assert.Same(m.US, m.RM)
                     Assert.Equal(m.US.GetString("IDS_File"), m.File_MenuItem_lay1.Text)
                     Assert.True(m.English_MenuItem_lay3.Checked)
                     Assert.False(m.TraditionalChinese_MenuItem_lay3.Checked)
                 End Sub)
        Finally
            ' The directory is removed before the file is moved back, because Move fails while the
            ' path is taken.
            IO.Directory.Delete(m_IniFile)
            IO.File.Move(aside, m_IniFile)
        End Try
        Assert.Equal("en-US", StoredLanguage())
    End Sub

    <Fact>
    Public Sub AboutShowsNameVersionAndDescriptionInTheCurrentLanguage()
        Dim shown As New List(Of String)
        ' Each About form is recorded as title, name, version and description, then closed with
        ' its own OK label.
        Dim read As Action(Of Form) = Sub(f)
                                          Dim a = Assert.IsType(Of Global.Venus.AboutVenus)(f)
                                          shown.AddRange({a.Text, a.AB_Name_Lab.Text, a.AB_Version_Lab.Text, a.AB_Description_Lab.Text})
                                          VenusFixture.Press(a.Label_fakeButton_AB_OK)
                                      End Sub
        Try
            BackToEnglish()
            V.Answering(Sub() V.Main.About_MenuItem_lay1.PerformClick(), read)
            ' Opened again after a switch, it reads the new language.
            V.Ui(Sub() V.Main.TraditionalChinese_MenuItem_lay3.PerformClick())
            V.Answering(Sub() V.Main.About_MenuItem_lay1.PerformClick(), read)
        Finally
            BackToEnglish()
        End Try
        Dim expected As New List(Of String)
        ' US comes before TW, matching the order in which the two About dialogs were opened.
        For Each rm In {V.Main.US, V.Main.TW}
            expected.AddRange({rm.GetString("IDS_About_Venus"), Application.ProductName,
                               rm.GetString("IDS_Version") & " " & Application.ProductVersion, rm.GetString("IDS_About_Description")})
        Next
        Assert.Equal(expected, shown)
    End Sub
End Class
