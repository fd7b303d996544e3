' Draws one monitor tile in a TV-wall grid: a 177-pixel square panel with a title, a calibration
' status, a serial-link icon and a grid of x/y values for W, R, G and B. Setters store per-tile
' state and refresh the tile's own labels and background. Several setters also write straight to
' shared status labels on the Venus form. Focus acts as selection: clicking the tile or any child
' calls Select on the tile, and OnGotFocus then shows the pressed background and copies this
' tile's state into the form's status labels. InitLayout builds the children and hides the tile,
' so a caller must Show it.
Imports System.Windows.Forms.ComboBox
Imports System.Text
Imports System.Net.Sockets
Imports ColorCalibration

Public Class ui_TVWall_Item
    Inherits Panel
 
    Dim BG_Image_Normal As Image
    Dim BG_Image_Press As Image

    ''' <summary>
    ''' Shown in the title as a three-digit number and passed to the form's SetMonitorID whenever
    ''' the tile gains focus.
    ''' </summary>
    Private ID As Integer
    ''' <summary>
    ''' Set on the first focus and never cleared in this class, so it records whether the tile has
    ''' ever been selected.
    ''' </summary>
    Private m_hasPressed As Boolean

    ''' <summary>
    ''' Chooses both the status text and which set of background images is used; a new tile starts
    ''' as NotCal.
    ''' </summary>
    Private m_CalStatus As ProjectStatus_t = ProjectStatus_t.NotCal   'Not Cal/ Cal Success / Cal Fail
    Private m_bConnectStatus As Boolean
    ''' <summary>
    ''' Not drawn on the tile; it is only written to the form's source label, by
    ''' SetSourceStatusString.
    ''' </summary>
    Private m_SourceStatus As SourceStatus_t = SourceStatus_t.External 'Source: Internal/External

    'UI 
    Private PictureBox_RS232Status As New ui_TVWall_Item_PictureBox
    Private Label_Title As New ui_TVWall_Item_Label
    Private Label_CalStatus As New ui_TVWall_Item_Label

    Private Table_CalResult As New ui_TVWall_Item_TableLayoutPanel
    Private Label_x As New ui_TVWall_Item_Label
    Private Label_y As New ui_TVWall_Item_Label
    Private Label_R As New ui_TVWall_Item_Label
    Private Label_G As New ui_TVWall_Item_Label
    Private Label_B As New ui_TVWall_Item_Label
    Private Label_W As New ui_TVWall_Item_Label
    Private Label_Value_xR As New ui_TVWall_Item_Label
    Private Label_Value_xG As New ui_TVWall_Item_Label
    Private Label_Value_xB As New ui_TVWall_Item_Label
    Private Label_Value_xW As New ui_TVWall_Item_Label
    Private Label_Value_yR As New ui_TVWall_Item_Label
    Private Label_Value_yG As New ui_TVWall_Item_Label
    Private Label_Value_yB As New ui_TVWall_Item_Label
    Private Label_Value_yW As New ui_TVWall_Item_Label


    ''' <summary>
    ''' Index 0 is W, 1 is R, 2 is G and 3 is B, matching the label assignments in SetCalResult.
    ''' </summary>
    Private m_WRGB(3) As sxy

    Private m_Model_ID As Integer
    ''' <summary>
    ''' "-" stands for "no model known" and is what SetModel_Name stores for "0" or empty input.
    ''' </summary>
    Private m_Model_Name As String = "-"
    Private m_Target_LV As Integer

    Public Sub SetID(ByVal nID As Integer)
        Me.ID = nID
        ' The format pads the ID to three digits, e.g. ID 7 gives the localized word followed by "
        ' 007".
        Me.Label_Title.Text = My.Forms.Venus.RM.GetString("IDS_Monitor") + String.Format(" {0:d3}", Me.ID)
    End Sub
    Public Sub SetTitleText(ByVal sTitle As String)
        Me.Label_Title.Text = sTitle
    End Sub

    Public Sub SetCalStatus(ByVal status As ProjectStatus_t)
        ' The field is stored first because SetCalStatusString reads m_CalStatus rather than
        ' taking the value as an argument.
        m_CalStatus = status
        SetCalStatusString()
        ' Passes False, so the normal image is shown here even while the tile has focus, until the
        ' next focus change.
        BG_ImageChanged(status, False)

    End Sub

    Public Sub SetCalStatusString()
        Dim strCalStatus As String
        ' Any value outside the three handled cases throws, and the status label keeps its old
        ' text.
        Select Case m_CalStatus
            Case ProjectStatus_t.NotCal
                strCalStatus = My.Forms.Venus.RM.GetString("IDS_Not_Calibration")
            Case ProjectStatus_t.CalSuccess
                strCalStatus = My.Forms.Venus.RM.GetString("IDS_Calibrated")
            Case ProjectStatus_t.Fail
                strCalStatus = My.Forms.Venus.RM.GetString("IDS_Fail")
            Case Else
                Throw New Exception
        End Select
        Me.Label_CalStatus.Text = strCalStatus
    End Sub

    Public Function GetCalStatus() As ProjectStatus_t
        Return m_CalStatus
    End Function

    ''' <summary>
    ''' Returns fixed English text, unlike SetCalStatusString, so the result does not change with
    ''' the UI language.
    ''' </summary>
    Public Function GetCalStatusStr() As String
        Dim strCalStatus As String = ""
        Select Case m_CalStatus
            Case ProjectStatus_t.NotCal
                strCalStatus = "Not Calibration"
            Case ProjectStatus_t.CalSuccess
                strCalStatus = "Calibrated"
            Case ProjectStatus_t.Fail
                strCalStatus = "Fail"
            Case Else
                Throw New Exception
        End Select
        Return strCalStatus
    End Function

    Public Sub SetSourceStatus(ByVal status As SourceStatus_t)
        m_SourceStatus = status
        SetSourceStatusString()
    End Sub

    ''' <summary>
    ''' Writes to the form's single source label, so it shows whichever tile last called this; Case
    ''' Else falls back to the External text.
    ''' </summary>
    Public Sub SetSourceStatusString()
        Select Case m_SourceStatus
            Case SourceStatus_t.Internal
                My.Forms.Venus.States_Source_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_Internal")
            Case SourceStatus_t.External
                My.Forms.Venus.States_Source_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_External")
            Case Else
                My.Forms.Venus.States_Source_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_External")
        End Select
    End Sub

    Public Function GetSourceStatus() As SourceStatus_t
        Return m_SourceStatus
    End Function

    ''' <summary>
    ''' ShowCalResult, or any later SetCalResult, makes the grid visible again.
    ''' </summary>
    Public Sub HideCalResult()
        Me.Table_CalResult.Visible = False
    End Sub

    Public Sub ShowCalResult()
        Me.Table_CalResult.Visible = True
    End Sub

    Public Sub SetTargetLv(ByVal Lv As Integer)
        ' Only stored; nothing in this class reads it apart from GetTargetLv.
        m_Target_LV = Lv

    End Sub

    Public Function GetTargetLv() As Integer
        Return m_Target_LV

    End Function

    Public Sub SetRS232Connect(ByVal connect As Boolean)

        ' Updates both the tile's icon and the form's shared connection label, so that label
        ' follows the last tile that called this.
        m_bConnectStatus = connect
        If connect Then
            Me.PictureBox_RS232Status.BackgroundImage = My.Resources.RS232_connect
            My.Forms.Venus.States_ContStatus_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_True")
        Else
            Me.PictureBox_RS232Status.BackgroundImage = My.Resources.RS232_disconnect
            My.Forms.Venus.States_ContStatus_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_False")

        End If

    End Sub

    Public Function GetRS232Connect() As Boolean
        Return m_bConnectStatus
    End Function

    Public Sub SetModel_ID(ByVal Model_ID As Integer)
        m_Model_ID = Model_ID
        ' The form label gets the ID-derived string here, while OnGotFocus later writes
        ' m_Model_Name to the same label, so the two paths can show different text.
        My.Forms.Venus.States_Model_v_Lab.Text = GetModelString()    'Model見左下更新由TVWALL_ITEM自己更新要另外搞
    End Sub

    Public Sub SetModel_Name(ByRef Model_Name As String)
        ' Both "0" and empty count as no model; in VB a Nothing string compares equal to "", so
        ' Nothing also ends up as "-".
        If Model_Name <> "0" And Model_Name <> "" Then
            m_Model_Name = Model_Name
        Else
            m_Model_Name = "-"
        End If
        ' The form label receives the raw argument, not the stored value, so input "0" shows "0"
        ' there while GetModel_Name returns "-".
        My.Forms.Venus.States_Model_v_Lab.Text = Model_Name      '見左下Model更新
        ' Exact, case-sensitive match on one model name; every other name, including "-", takes
        ' the Else branch.
        If Model_Name = "PL550" Then
            My.Forms.Venus.m_FWRun = 5
        Else
            My.Forms.Venus.m_FWRun = 45
        End If

    End Sub

    Public Function GetModel_Name() As String
        Return m_Model_Name
    End Function

    Public Function GetModelString() As String
        ' Only IDs 0 and 9 map to names; any other ID returns "-".
        Select Case m_Model_ID
            Case 0
                Return "PH460"
            Case 9
                Return "PL460"
            Case Else
                Return "-"
        End Select
    End Function

    Public Function GetModel_ID() As Integer
        Return m_Model_ID
    End Function

    Public Function GetRS232ConnectString() As String
        ' Builds the resource key from Boolean.ToString, e.g. True gives "IDS_True", the same key
        ' SetRS232Connect uses.
        Return My.Forms.Venus.RM.GetString("IDS_" + m_bConnectStatus.ToString)
    End Function

    ''' <summary>
    ''' WRGB needs at least four elements, or indexing 3 throws; the array reference is kept, so
    ''' later caller edits show in GetCalResult but not in the labels.
    ''' </summary>
    Public Sub SetCalResult(ByVal WRGB() As sxy)
        m_WRGB = WRGB
        ' "#0.000" always gives three decimals and at least one integer digit, e.g. 0.3127 becomes
        ' "0.313" and 0.3 becomes "0.300".
        Label_Value_xW.Text = String.Format("{0:#0.000}", m_WRGB(0).x)
        Label_Value_xR.Text = String.Format("{0:#0.000}", m_WRGB(1).x)
        Label_Value_xG.Text = String.Format("{0:#0.000}", m_WRGB(2).x)
        Label_Value_xB.Text = String.Format("{0:#0.000}", m_WRGB(3).x)

        Label_Value_yW.Text = String.Format("{0:#0.000}", m_WRGB(0).y)
        Label_Value_yR.Text = String.Format("{0:#0.000}", m_WRGB(1).y)
        Label_Value_yG.Text = String.Format("{0:#0.000}", m_WRGB(2).y)
        Label_Value_yB.Text = String.Format("{0:#0.000}", m_WRGB(3).y)

        If Me.Table_CalResult.Visible = False Then
            ShowCalResult()
        End If
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object; callers must cast it back to an sxy
    ''' array.
    ''' </summary>
    Public Function GetCalResult()
        Return m_WRGB
    End Function

    ''' <summary>
    ''' All three branches build the same font. Only the title and status labels get it; the grid
    ''' keeps gridFont. SetID rebuilds the title, replacing any text set through SetTitleText.
    ''' </summary>
    Public Sub Change_Language(ByVal lang As String)
        Dim labelFont As Font
        Select Case lang
            Case "zh-TW"
                labelFont = New Font(My.Forms.Venus.RM.GetString("IDS_FontFamily"), 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            Case "zh-CN"
                labelFont = New Font(My.Forms.Venus.RM.GetString("IDS_FontFamily"), 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            Case Else
                labelFont = New Font(My.Forms.Venus.RM.GetString("IDS_FontFamily"), 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        End Select

        Me.Label_Title.Font = labelFont
        Me.Label_CalStatus.Font = labelFont

        ' Re-running SetID and SetCalStatusString re-reads the resource strings, so the title and
        ' status follow the new language.
        SetID(Me.ID)
        SetCalStatusString()

    End Sub

    Public Function GetHasPressed() As Boolean
        Return m_hasPressed
    End Function

    ''' <summary>
    ''' Status is only read; a value outside the three cases leaves the background unchanged.
    ''' </summary>
    Private Sub BG_ImageChanged(ByRef Status As ProjectStatus_t, ByVal bIsPress As Boolean)

        Select Case Status
            Case ProjectStatus_t.NotCal
                If bIsPress = False Then
                    Me.BackgroundImage = My.Resources.TVWall_item_None_normal
                Else
                    Me.BackgroundImage = My.Resources.TVWall_item_None_press
                End If

            Case ProjectStatus_t.CalSuccess
                If bIsPress = False Then
                    Me.BackgroundImage = My.Resources.TVWall_item_Pass_normal
                Else
                    Me.BackgroundImage = My.Resources.TVWall_item_Pass_press
                End If
            Case ProjectStatus_t.Fail
                If bIsPress = False Then
                    Me.BackgroundImage = My.Resources.TVWall_item_Fail_normal
                Else
                    Me.BackgroundImage = My.Resources.TVWall_item_Fail_press
                End If

        End Select
    End Sub

    ''' <summary>
    ''' The framework calls InitLayout once the control is placed in a container; the children and
    ''' their fonts are created here rather than in a constructor.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        MyBase.InitLayout()
        ' A Panel cannot take focus by default; the tile must, since focus is its selection.
        Me.SetStyle(ControlStyles.Selectable, True)

        Me.Controls.Add(Me.PictureBox_RS232Status)
        Me.Controls.Add(Me.Label_Title)
        Me.Controls.Add(Me.Label_CalStatus)
        Me.Controls.Add(Me.Table_CalResult)
        Dim labelFont As Font
        labelFont = New Font(My.Forms.Venus.RM.GetString("IDS_FontFamily"), 9.75, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Dim gridFont As New Font("Gill Sans MT", 11.25, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        With Me
            .BackgroundImage = My.Resources.TVWall_item_None_normal
            .Width = 177
            .Height = 177
            ' The tile stays invisible until the owning code shows it.
            .Hide()
        End With

        With Me.PictureBox_RS232Status
            .Width = 14
            .Height = 9
            ' The icon sits at x 154 and is 14 wide, so it ends at 168. That leaves a 9-pixel
            ' right margin, matching the 9-pixel left margin of the labels and table.
            .Location = New Point(154, 9)
            .BackColor = Color.Transparent
            .BackgroundImage = My.Resources.RS232_disconnect
        End With

        With Me.Label_Title
            .Text = My.Forms.Venus.RM.GetString("IDS_Monitor") + " 000"
            .AutoSize = True
            .BackColor = Color.Transparent
            .Font = labelFont
            .Location = New Point(9, 7)
        End With

        With Me.Label_CalStatus
            .Text = My.Forms.Venus.RM.GetString("IDS_Not_Calibration")
            .AutoSize = True
            .BackColor = Color.Transparent
            .Font = labelFont
            .Location = New Point(9, 24)
        End With

        With Me.Table_CalResult
            ' x 9 plus width 159 also ends at 168; y 53 plus height 113 ends at 166, 11 pixels
            ' above the bottom of the 177-pixel tile.
            .Location = New Point(9, 53)
            .BackColor = Color.Transparent
            .Width = 159
            .Height = 113
            ' Row 0 holds the x/y headers and rows 1 to 4 hold W, R, G and B; column 0 holds the
            ' channel letters.
            .RowCount = 5
            .ColumnCount = 3

            ' Of the 159-pixel width, this gives roughly 32 pixels for the channel letters and 64
            ' for each value column.
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 40))
            .ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 40))

            .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 20))
            .RowStyles.Add(New RowStyle(SizeType.Percent, 20))

            ' Controls.Add with (column, row) puts each label in a fixed cell; these positions
            ' must match the index order SetCalResult uses.
            .Controls.Add(Me.Label_x, 1, 0)
            .Controls.Add(Me.Label_y, 2, 0)

            .Controls.Add(Me.Label_W, 0, 1)
            .Controls.Add(Me.Label_R, 0, 2)
            .Controls.Add(Me.Label_G, 0, 3)
            .Controls.Add(Me.Label_B, 0, 4)

            .Controls.Add(Me.Label_Value_xW, 1, 1)
            .Controls.Add(Me.Label_Value_xR, 1, 2)
            .Controls.Add(Me.Label_Value_xG, 1, 3)
            .Controls.Add(Me.Label_Value_xB, 1, 4)

            .Controls.Add(Me.Label_Value_yW, 2, 1)
            .Controls.Add(Me.Label_Value_yR, 2, 2)
            .Controls.Add(Me.Label_Value_yG, 2, 3)
            .Controls.Add(Me.Label_Value_yB, 2, 4)


        End With

        With Me.Label_x
            .Text = "x"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With
        With Me.Label_y
            .Text = "y"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With


        With Me.Label_R
            .Text = "R"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With

        With Me.Label_G
            .Text = "G"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With

        With Me.Label_B
            .Text = "B"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With

        With Me.Label_W
            .Text = "W"
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With


        With Me.Label_Value_xR
            ' Value cells start empty until the first SetCalResult.
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With

        With Me.Label_Value_xG
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With
        With Me.Label_Value_xB
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With
        With Me.Label_Value_xW
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With


        With Me.Label_Value_yR
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With

        With Me.Label_Value_yG
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With
        With Me.Label_Value_yB
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With
        With Me.Label_Value_yW
            .Text = ""
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.TopCenter
            .Font = gridFont
        End With


    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As System.EventArgs)
        MyBase.OnLostFocus(e)

        ' On losing focus the tile goes back to the normal image for its current status.
        BG_ImageChanged(m_CalStatus, False)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)

        ' Focus is the only trigger for the pressed image; there is no separate pressed flag for
        ' the picture.
        BG_ImageChanged(m_CalStatus, True)

        '當GotFocus時 左下角會更新各State的相關資訊
        My.Forms.Venus.States_ID_v_Lab.Text = Me.ID.ToString
        ' Copies the already localized status text from the tile's label, so the form shows it in
        ' the current language.
        My.Forms.Venus.States_PrjStatus_v_Lab.Text = Me.Label_CalStatus.Text
        ' Concatenating a Boolean with & yields "True" or "False", giving the same resource keys
        ' as GetRS232ConnectString.
        My.Forms.Venus.States_ContStatus_v_Lab.Text = My.Forms.Venus.RM.GetString("IDS_" & Me.m_bConnectStatus)
        My.Forms.Venus.States_Model_v_Lab.Text = Me.m_Model_Name     '見左下Model更新 
        My.Forms.Venus.SetMonitorID(ID)
        ' Rewrites the form's shared source label, which may have been set by another tile, with
        ' this tile's source.
        SetSourceStatusString() 'Source

        m_hasPressed = True
    End Sub

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        MyBase.OnClick(e)
        ' Select raises OnGotFocus, which updates the form; it works because InitLayout made the
        ' panel selectable.
        Me.Select()
    End Sub


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        '32bit問題 要手動清除才不會memory leak
        If disposing Then
            ' Runs only on the disposing path; a finalizer call goes straight to MyBase.Dispose.
            Me.Label_x.Dispose()
            Me.Label_y.Dispose()
            Me.Label_R.Dispose()
            Me.Label_G.Dispose()
            Me.Label_B.Dispose()
            Me.Label_W.Dispose()

            Me.Label_Value_xR.Dispose()
            Me.Label_Value_xG.Dispose()
            Me.Label_Value_xB.Dispose()
            Me.Label_Value_xW.Dispose()

            Me.Label_Value_yR.Dispose()
            Me.Label_Value_yG.Dispose()
            Me.Label_Value_yB.Dispose()
            Me.Label_Value_yW.Dispose()

            Me.Label_Title.Dispose()
            Me.Label_CalStatus.Dispose()
            Me.Table_CalResult.Dispose()

            Me.PictureBox_RS232Status.Dispose()
        End If

        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>
''' Label that hands clicks and focus to its parent tile; MyBase.OnClick is not called, so Click
''' handlers attached to the label itself never run.
''' </summary>
Public Class ui_TVWall_Item_Label
    Inherits Label
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        Me.Parent.Select()

    End Sub

    ''' <summary>
    ''' Forwarding focus means the child never keeps focus, so the tile always receives OnGotFocus
    ''' and OnLostFocus.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        Me.Parent.Select()
    End Sub
End Class

''' <summary>
''' Same redirection as the label class, for the value grid, so clicks between cells also select the
''' tile.
''' </summary>
Public Class ui_TVWall_Item_TableLayoutPanel
    Inherits TableLayoutPanel
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        Me.Parent.Select()

    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        Me.Parent.Select()
    End Sub
End Class

''' <summary>
''' Same redirection as the label class, for the connection icon.
''' </summary>
Public Class ui_TVWall_Item_PictureBox
    Inherits PictureBox
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        Me.Parent.Select()

    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        Me.Parent.Select()
    End Sub
End Class
