Imports System.Threading

''' <summary>
''' Starts Venus as its own My.Application does, on a UI thread of its own, and lets a test run code
''' on that thread and answer the modal message boxes and dialogs that the code opens.
''' </summary>
Public Class VenusFixture
    Implements IDisposable

    Public ReadOnly Main As Global.Venus.Venus
    Private ReadOnly m_UiThread As Thread

    Public Sub New()
        m_UiThread = New Thread(Sub() Global.Venus.My.MyProject.Application.Run(New String() {}))
        m_UiThread.SetApartmentState(ApartmentState.STA)
        m_UiThread.IsBackground = True
        m_UiThread.Start()
        Dim until As Date = Now.AddSeconds(60)
        Do While Main Is Nothing AndAlso Now < until
            Thread.Sleep(100)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If TypeOf f Is Global.Venus.Venus AndAlso f.IsHandleCreated Then Main = f
            Next
        Loop
        If Main Is Nothing Then Throw New TimeoutException("Venus did not open")
    End Sub

    ''' <summary>Runs f on the UI thread and returns its result.</summary>
    Public Function Ui(Of T)(ByVal f As Func(Of T)) As T
        Return Main.Invoke(f)
    End Function

    Public Sub Ui(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    ''' <summary>
    ''' Runs a on the UI thread; while it runs, every modal form it opens is handed to answer (on the
    ''' UI thread), which fills it in and closes it. Returns the texts of the forms seen, in order.
    ''' </summary>
    Public Function Answering(ByVal a As Action, ByVal answer As Action(Of Form), Optional ByVal seconds As Integer = 120) As List(Of String)
        Dim seen As New List(Of Form)
        Dim texts As New List(Of String)
        Dim r As IAsyncResult = Main.BeginInvoke(a)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until r.IsCompleted
            If Now > until Then Throw New TimeoutException("still running: " & String.Join(" | ", texts))
            Thread.Sleep(150)
            Main.Invoke(Sub()
                            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                If f Is Main OrElse Not f.Visible OrElse Not f.Modal OrElse seen.Contains(f) Then Continue For
                                seen.Add(f)
                                texts.Add(TextOf(f))
                                answer(f)
                            Next
                        End Sub)
        Loop
        Main.EndInvoke(r)
        Return texts
    End Function

    ''' <summary>A message box's text, or a form's caption.</summary>
    Public Shared Function TextOf(ByVal f As Form) As String
        Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fi IsNot Nothing Then Return CStr(fi.GetValue(f))
        Return f.Text
    End Function

    ''' <summary>Clicks the button whose text is caption ("OK", "Yes", "No", ...) on f.</summary>
    Public Shared Sub Click(ByVal f As Form, ByVal caption As String)
        For Each b As Button In AllControls(f).OfType(Of Button)()
            If b.Text.Replace("&", "") = caption Then b.PerformClick() : Return
        Next
        Throw New InvalidOperationException("no button " & caption & " on " & TextOf(f))
    End Sub

    Public Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ''' <summary>Raises Click on a control, as the fake buttons (labels) get it from the mouse.</summary>
    Public Shared Sub Press(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Fills in the (Mono) file dialog with path and presses Open or Save; OK to a message box. The
    ''' waiting screen closes itself.
    ''' </summary>
    Public Shared Sub AnswerFile(ByVal f As Form, ByVal path As String)
        If TypeOf f Is Global.Venus.WaitingScreen Then Return
        Dim box = AllControls(f).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        If box Is Nothing Then Click(f, "OK") : Return
        box.Text = path
        AllControls(f).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
    End Sub

    ''' <summary>File > New project with the given values; returns the texts of the message boxes seen.</summary>
    Public Function NewProject(ByVal rows As Integer, ByVal cols As Integer, Optional ByVal ct As String = "6500", Optional ByVal gamma As String = "2.2", Optional ByVal backlight As String = "Auto", Optional ByVal gamut As Integer = 0) As List(Of String)
        Return Answering(Sub() Main.NewPrj_MenuItem_lay2.PerformClick(),
                         Sub(f)
                             Dim p = TryCast(f, Global.Venus.cls_Project_Frm)
                             If p Is Nothing Then Click(f, "OK") : Return
                             p.PJ_Name_TextBox.Text = "Wall" & rows & "x" & cols
                             p.PJ_Row_NumericUpDown.Value = rows
                             p.PJ_Column_NumericUpDown.Value = cols
                             p.PJ_TargetCT_ComboBox.SelectedItem = ct
                             p.PJ_TargetGamma_ComboBox.SelectedItem = gamma
                             p.PJ_TargetBL_ComboBox.Text = backlight
                             p.PJ_GamutCal_ComboBox.SelectedIndex = gamut
                             Press(p.Label_fakeButton_PJ_OK)
                         End Sub)
    End Function

    ''' <summary>Setting > Connection > Connect to RS232, all monitors, on the port of the settings.</summary>
    Public Function ConnectAll() As List(Of String)
        Return Answering(Sub() Main.CntSet_MenuItem_lay3.PerformClick(),
                         Sub(f)
                             Dim c = TryCast(f, Global.Venus.Connection_Frm)
                             If TypeOf f Is Global.Venus.WaitingScreen Then Return ' it closes itself
                             If c Is Nothing Then Click(f, "OK") : Return
                             c.CN_All_RadioButton.Checked = True
                             Press(c.Label_fakeButton_CN_Connect)
                         End Sub)
    End Function

    ''' <summary>A register of PanelSim's monitor nID, read as Venus reads it (the monitor becomes the current one).</summary>
    Public Function Reg(ByVal nID As Integer, ByVal nCode As Short) As Integer
        Return Ui(Function()
                      Main.SetMonitorID(nID)
                      Return Main.m_clsColorCalibration.clsComPortServ.GETFunction(nCode)
                  End Function)
    End Function

    ''' <summary>Advance > Test pattern: Set, for the current monitor, colour at level; returns the message boxes seen.</summary>
    Public Function TestPattern(ByVal colour As RadioButton, ByVal level As String) As List(Of String)
        Ui(Sub()
               Press(Main.Label_Tab_Advance)
               Press(Main.Label_fakeButton_TestPattern)
               colour.Checked = True
               Main.TP_Single_RaBtn.Checked = True
               Main.TP_Level_TextBox.Text = level
           End Sub)
        Return Answering(Sub() Press(Main.Label_fakeButton_TP_Set), Sub(f) Click(f, "OK"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Main.BeginInvoke(Sub() Main.Close())
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("Venus")>
Public Class VenusCollection
    Implements ICollectionFixture(Of VenusFixture)
End Class
