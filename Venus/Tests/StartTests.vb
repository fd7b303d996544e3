''' <summary>
''' Checks that the main window opened by the shared fixture follows the Language value in
''' Resource/Venus.ini, in its stored language, its resource set and a File menu caption.
''' </summary>
<Collection("Venus")>
Public Class StartTests
    Private ReadOnly V As VenusFixture

    Public Sub New(ByVal f As VenusFixture)
        V = f
    End Sub

    <Fact>
    Public Sub MainWindowOpensInTheLanguageOfTheSettings()
        Dim ini As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "Resource", "Venus.ini"))
        Dim lang As String = Text.RegularExpressions.Regex.Match(ini, "(?m)^Language=(\S+)").Groups(1).Value
        V.Ui(Sub()
                 Dim m = V.Main
                 Assert.True(m.Visible)
                 Assert.IsType(Of Global.Venus.ui_Main_MenuStrip_Renderer)(m.Main_MenuStrip.Renderer)
                 Assert.Equal(lang, m.m_Language)
                 ' Any value other than zh-TW or zh-CN, an empty match included, expects the US
                 ' set.
                 Dim expected = If(lang = "zh-TW", m.TW, If(lang = "zh-CN", m.CN, m.US))
                 Assert.Same(expected, m.RM)
                 Assert.Equal(m.RM.GetString("IDS_File"), m.File_MenuItem_lay1.Text)
             End Sub)
    End Sub
End Class
