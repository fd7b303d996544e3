' Holds the field side of the Venus main form: the menu, label, panel, radio button, text box and
' picture box controls, a serial port, and the form-wide state for the project, connection,
' calibration targets and color adjustment. It has no methods. The class is Partial, and its
' fields are Public or Friend, so any part of the class, or any code in the assembly that holds
' the form, can read and change this state directly and none of it has a single owner. Until
' something assigns them, reference and array fields are Nothing and numeric, Boolean and enum
' fields hold zero or False.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Venus
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach through Handles clauses. Reassigning one of these
    ''' fields moves those handlers to the new control and detaches them from the old one. Several
    ''' parallel sets of menu fields follow, told apart only by numeric or layer suffixes. Each
    ''' field is a separate object, so a handler tied to one set never fires for a click on another
    ''' set.
    ''' </summary>
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This field is typed as a ToolStripSeparator, so it draws a divider and raises no command
    ''' click, whatever its name says. The separately declared menu items carry the save actions.
    ''' </summary>
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveProjectToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the only TabControl field in the form. Any page or panel shown inside it has to be
    ''' reached through its TabPages collection or through the control fields declared alongside it.
    ''' </summary>
    Friend WithEvents Main_TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' The status rows are declared as label pairs with the same stem, one without and one with a
    ''' _v_ infix. Renaming either half of a pair means updating every reference to that exact field
    ''' name.
    ''' </summary>
    Friend WithEvents States_PrjName_Lab As System.Windows.Forms.Label
    Friend WithEvents States_PrjName_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_TileEnable_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_TileEnable_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Rows_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Rows_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Cols_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Cols_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Connection_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Connection_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ComPort_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ComPort_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ID_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ID_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_MeterType_Lab As System.Windows.Forms.Label
    Friend WithEvents States_MeterType_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Source_Lab As System.Windows.Forms.Label
    Friend WithEvents States_Source_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_PrjStatus_Lab As System.Windows.Forms.Label
    Friend WithEvents States_PrjStatus_v_Lab As System.Windows.Forms.Label
    ''' <summary>
    ''' The generically numbered labels and text boxes have no stem that ties them to a purpose, so
    ''' the only way to tell what each one does is to look at how it is placed and used.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents ConnectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToRS232ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToLANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationTargetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutVenusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents States_TarGA_Lab As System.Windows.Forms.Label
    Friend WithEvents States_TarGA_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_TarCT_Lab As System.Windows.Forms.Label
    Friend WithEvents States_TarCT_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ContStatus_Lab As System.Windows.Forms.Label
    Friend WithEvents States_ContStatus_v_Lab As System.Windows.Forms.Label
    Friend WithEvents States_MeterStatus_Lab As System.Windows.Forms.Label
    Friend WithEvents States_MeterStatus_v_Lab As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel7 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel8 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel9 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel10 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel11 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutPanel12 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProjectToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackUpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToRS232ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalibrationTargetToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutVenusToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Version_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewProjectToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenProjectToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackUp_StripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Restore_StripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Connection_StripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectRS232_StripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalTarget_StripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutVenusToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' SerialPort raises DataReceived on a thread-pool thread, not the UI thread. A Handles routine
    ''' on this field must marshal any change to these labels or controls through Invoke or
    ''' BeginInvoke. Touching a control directly from that routine throws a cross-thread exception.
    ''' </summary>
    Friend WithEvents ComPort01 As System.IO.Ports.SerialPort
    Friend WithEvents Main_Panel As System.Windows.Forms.Panel
    Friend WithEvents TargetCTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite the MenuItem name, this field is a ToolStripComboBox embedded in the menu. Its value
    ''' comes from SelectedItem, SelectedIndex or Text, not from a Checked state or a Click.
    ''' </summary>
    Friend WithEvents TargetCT_ToolStripMenuItem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TargetGammaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is also a ToolStripComboBox rather than a menu item, so reading it follows the same
    ''' rules as the target CT combo box.
    ''' </summary>
    Friend WithEvents TargetGA_ToolStripMenuItem As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Main_MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents File_MenuItem_lay1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPrj_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenPrj_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileLine01_MenuItem_lay2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Save_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAs_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileLine02_MenuItem_lay2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Exit_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tool_MenuItem_lay1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Backup_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WinForms clears the other auto-check radio buttons only inside the same parent container. If
    ''' these radio buttons sit in different table layout panels, checking one leaves the others
    ''' checked unless code clears them.
    ''' </summary>
    Friend WithEvents MA_Bri_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents Contrast_Value_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Cont_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents MA_Others_Brightness_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Others_Contrast_Lab As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents RG_Value_Lab As System.Windows.Forms.Label
    Friend WithEvents RO_Value_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_ROffset_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents MA_Red_Gain_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_RGain_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents MA_Red_Offset_Lab As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BG_Value_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_BGain_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents BO_Value_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_BOffset_RaBtn As System.Windows.Forms.RadioButton
    Friend WithEvents MA_Blue_Gain_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Blue_Offset_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_CIE1931_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel11 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MA_Z_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Y_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_X_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_L_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_sy_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_sx_v_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Y_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_X_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_L_Lab As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MA_sx_Lab As System.Windows.Forms.Label
    Friend WithEvents MA_Z_Lab As System.Windows.Forms.Label
    ''' <summary>
    ''' This control is a Label, and a Label cannot take focus. It can't be reached with Tab or
    ''' activated with Enter or Space, so only mouse events on it can trigger its action.
    ''' </summary>
    Friend WithEvents Label_fakeButton_MA_SetDefault As System.Windows.Forms.Label
    Friend WithEvents MA_WithoutMesure_CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TP_CT_GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TP_CT_Neutral_Label As System.Windows.Forms.Label
    Friend WithEvents TP_CT_Cool_Label As System.Windows.Forms.Label
    ''' <summary>
    ''' These three radio buttons are mutually exclusive only while they share one parent container.
    ''' Moving one of them into another panel breaks that automatic exclusivity.
    ''' </summary>
    Friend WithEvents TP_CT_Warm_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TP_CT_Neutral_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TP_CT_Cool_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TP_CT_Warm_Label As System.Windows.Forms.Label
    Friend WithEvents OriginalGamut_MenuItem_lay2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox_Status_Bottom As System.Windows.Forms.PictureBox
    Friend WithEvents States_GamutCalibration_Lab As System.Windows.Forms.Label
    Friend WithEvents States_GamutCalibration_v_Lab As System.Windows.Forms.Label

#Region "Public Instance"
    ''' <summary>
    ''' Declaring the list does not create it. It stays Nothing until it is assigned, so calling Add
    ''' or reading Count before then throws a NullReferenceException.
    ''' </summary>
    Public m_TVWall_items As List(Of ui_TVWall_Item)
    Public m_clsColorCalibration As cls_ColorCalibration
    Public m_ProjectFrm As cls_Project_Frm
    ''' <summary>
    ''' The field name matches its class name except for the prefix. References to it bind to this
    ''' field, not to the type.
    ''' </summary>
    Public i1d3 As cls_i1d3
    Private clsWaitScreen As WaitingScreen
#End Region

#Region "Global Public Variables"
    ''' <summary>
    ''' The project name starts as Nothing, not as an empty string. Code that concatenates it or
    ''' tests its Length has to allow for that.
    ''' </summary>
    Public m_cProjectName As String
    ''' <summary>
    ''' The column and row counts both start at 0. Any product or loop bound built from them is
    ''' empty until a project sets them.
    ''' </summary>
    Public m_nCol As Integer
    Public m_nRow As Integer

    Public m_nTargetCT As Integer
    Public m_sTargetGamma As Single
    Public m_cTargetBL As String
    Public m_nGamutCal As Integer

    Public m_nTVWallTotal As Integer
    ''' <summary>
    ''' These Boolean flags start as False and nothing here keeps them in step with the real project
    ''' or port state. Whatever opens, connects or edits something must also set the matching flag.
    ''' </summary>
    Public m_bProjUpdated As Boolean
    Public m_bIsProjectOpen As Boolean
    Public m_bIsRS232Connect As Boolean
    Public m_bIsi1d3Open As Boolean
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until a ReDim or an assignment gives
    ''' it elements. Indexing it before that throws an exception.
    ''' </summary>
    Public m_ProjectStatus() As ProjectStatus_t
    ''' <summary>
    ''' Two of the three monitor ID fields are Private and one is Public. Outside code sees only
    ''' m_LastMonitorID, and all three start at 0.
    ''' </summary>
    Private m_CurrnetMonitorID As Integer
    Private m_CmdMonitorID As Integer
    Public m_LastMonitorID As Integer
    ''' <summary>
    ''' An enum field defaults to the underlying value 0, even when no ColorType member is defined
    ''' as 0. Code that compares against named members should expect that starting value.
    ''' </summary>
    Public m_LastPattern As cls_ColorCalibration.ColorType
    Public m_LastLevel As Integer
    Public m_bIsConnectAll As Boolean
    Public m_bIsReSend As Boolean

    Public m_UIWait_Status As WaitStatus_t

    Public m_BackupCT As Integer
    Public m_cBackupData As String
    ''' <summary>
    ''' The gamma table starts as Nothing and has no set length. Its size is fixed by whatever array
    ''' is later assigned to it.
    ''' </summary>
    Public m_GammaTable() As String
    ''' <summary>
    ''' The matrix is rectangular and holds UInt16 values, so each element is limited to 0 through
    ''' 65535. Assigning a negative or larger Integer raises an OverflowException when integer
    ''' overflow checks are on, which is the Visual Basic default.
    ''' </summary>
    Public m_3x3Matrix(,) As UInt16

    Public m_PWMValue As Integer
    ''' <summary>
    ''' These constants are inlined where they are used at compile time. The gain, offset,
    ''' brightness and contrast fields below do not start at these values; they start at 0 until
    ''' code copies a constant into them.
    ''' </summary>
    Private Const RGB_GAIN_OFFSET_DEFAULT_VALUE As Integer = 128
    Private Const BRIGHTNESS_CONTRAST_DEFAULT_VALUE As Integer = 50
    Public m_R_Gain As Integer
    Public m_R_Offset As Integer
    Public m_G_Gain As Integer
    Public m_G_Offset As Integer
    Public m_B_Gain As Integer
    Public m_B_Offset As Integer
    Public m_Brightness As Integer
    Public m_Contrast As Integer

    ''' <summary>
    ''' The axis constants are plain pixel numbers. Stepping once from the start by the two deltas
    ''' gives 15 + 24 = 39 for x and 209 - 24 = 185 for y. The y delta is negative because WinForms
    ''' y coordinates grow downward. Both deltas have the same magnitude, so one step covers the
    ''' same pixel distance on each axis.
    ''' </summary>
    Private Const X_AXIS_START As Integer = 15
    Private Const Y_AXIS_START As Integer = 209
    Private Const X_SPACING_DELTA_0_1 As Integer = 24
    Private Const Y_SPACING_DELTA_0_1 As Integer = -24
    ''' <summary>
    ''' Both spacing offsets are -2, so adding them moves a computed point two pixels left and two
    ''' pixels up, given that screen y grows downward.
    ''' </summary>
    Private Const X_SPACING_OFFSET As Integer = -2
    Private Const Y_SPACING_OFFSET As Integer = -2

    ''' <summary>
    ''' The current and last test-pattern fields are a pair, as are the current and last CT
    ''' selection fields below. Code that compares a pair to detect a change has to copy the current
    ''' value into the last one after it acts.
    ''' </summary>
    Private m_CM_cTP As TestPattern_t
    Private m_CM_lTP As TestPattern_t
    Private m_TP_CT As cls_ColorCalibration.OSD_CTSelType
    Private m_Last_TP_CT As cls_ColorCalibration.OSD_CTSelType

    Public m_FWRun As Integer
    ''' <summary>
    ''' This field is an Int16, so it holds -32768 through 32767. Assigning a wider value to it
    ''' needs a narrowing conversion, which fails at run time when the value is out of range.
    ''' </summary>
    Public m_LUTBit_12 As Int16
    Public m_WarmUpTime As Integer
    ''' <summary>
    ''' The port name is only stored text. Handing it to the serial port still goes through
    ''' SerialPort.PortName, which rejects an empty name or a name given while the port is open.
    ''' </summary>
    Public m_cComPort As String
    Public m_SupportGamutAdj As Integer
#End Region

#Region "Kernel32 Declaration Functions"
    ''' <summary>
    ''' A Declare with no character-set modifier marshals strings as ANSI, matching the A alias.
    ''' Paths or values outside the system code page lose characters. The returned-string argument
    ''' must be a preallocated buffer of at least nSize characters, for example Space(n). The
    ''' function returns the number of characters copied, not counting the terminating null, so the
    ''' result should be cut to that length.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpdefault As String, ByVal lpretrunedstring As String, ByVal nSize As Integer, ByVal lpFilename As String) As Integer
    ''' <summary>
    ''' This returns nonzero on success and zero on failure. Passing Nothing as the key name removes
    ''' the whole section, and passing Nothing as the value removes that key.
    ''' </summary>
    Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFilename As String) As Integer
#End Region

#Region "Resource manage"
    ''' <summary>
    ''' These strings use the language-region form that the CultureInfo constructor and
    ''' ResourceManager lookups accept. Resource lookups for a culture fall back to neutral
    ''' resources when a string is missing.
    ''' </summary>
    Private Const LANG_EN_US As String = "en-US"
    Private Const LANG_ZH_TW As String = "zh-TW"
    Private Const LANG_ZH_CN As String = "zh-CN"
    ''' <summary>
    ''' The language setting starts as Nothing. Any comparison against the culture constants fails
    ''' until it is assigned.
    ''' </summary>
    Public m_Language As String
    Public US As Resources.ResourceManager
    Public TW As Resources.ResourceManager
    Public CN As Resources.ResourceManager
    Public RM As Resources.ResourceManager
    Private CI As Globalization.CultureInfo
#End Region

End Class
