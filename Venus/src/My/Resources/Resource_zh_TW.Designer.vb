Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Resource_zh_TW

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Venus.Resource_zh-TW", GetType(Resource_zh_TW).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property IDS_About() As String
            Get
                Return ResourceManager.GetString("IDS_About", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_About_Description() As String
            Get
                Return ResourceManager.GetString("IDS_About_Description", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_About_Venus() As String
            Get
                Return ResourceManager.GetString("IDS_About_Venus", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Adjust() As String
            Get
                Return ResourceManager.GetString("IDS_Adjust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Advance() As String
            Get
                Return ResourceManager.GetString("IDS_Advance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_All() As String
            Get
                Return ResourceManager.GetString("IDS_All", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Auto() As String
            Get
                Return ResourceManager.GetString("IDS_Auto", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Back_up() As String
            Get
                Return ResourceManager.GetString("IDS_Back_up", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Blue() As String
            Get
                Return ResourceManager.GetString("IDS_Blue", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Brightness() As String
            Get
                Return ResourceManager.GetString("IDS_Brightness", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Cal_Done() As String
            Get
                Return ResourceManager.GetString("IDS_Cal_Done", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Calibrated() As String
            Get
                Return ResourceManager.GetString("IDS_Calibrated", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Calibration_All() As String
            Get
                Return ResourceManager.GetString("IDS_Calibration_All", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Calibration_Single() As String
            Get
                Return ResourceManager.GetString("IDS_Calibration_Single", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Calibration_Status() As String
            Get
                Return ResourceManager.GetString("IDS_Calibration_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ABL_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ABL_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ABL_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ABL_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ABL_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ABL_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ALUT_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ALUT_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ALUT_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ALUT_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ALUT_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ALUT_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ALUT_004() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ALUT_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_ALUT_005() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_ALUT_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_004() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_005() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_006() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_007() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_008() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_009() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_010() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_010", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_011() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_011", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_012() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_012", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_F_P_013() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_F_P_013", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_I_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_I_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_I_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_I_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_004() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_005() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_006() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_007() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_M_008() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_M_008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_004() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_005() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_O_006() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_O_006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_P_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_P_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_P_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_P_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_P_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_P_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_T_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_T_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_T_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_T_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_T_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_T_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_W_001() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_W_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_W_002() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_W_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_CalMsg_W_003() As String
            Get
                Return ResourceManager.GetString("IDS_CalMsg_W_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Cancel() As String
            Get
                Return ResourceManager.GetString("IDS_Cancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Center_pattern() As String
            Get
                Return ResourceManager.GetString("IDS_Center_pattern", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Close() As String
            Get
                Return ResourceManager.GetString("IDS_Close", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Close_i1D3() As String
            Get
                Return ResourceManager.GetString("IDS_Close_i1D3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Color_meter() As String
            Get
                Return ResourceManager.GetString("IDS_Color_meter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Color_Temperature() As String
            Get
                Return ResourceManager.GetString("IDS_Color_Temperature", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Colorimeter() As String
            Get
                Return ResourceManager.GetString("IDS_Colorimeter", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Column() As String
            Get
                Return ResourceManager.GetString("IDS_Column", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ComPort() As String
            Get
                Return ResourceManager.GetString("IDS_ComPort", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Connect() As String
            Get
                Return ResourceManager.GetString("IDS_Connect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Connect_Method() As String
            Get
                Return ResourceManager.GetString("IDS_Connect_Method", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Connect_Status() As String
            Get
                Return ResourceManager.GetString("IDS_Connect_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Connect_to_RS232() As String
            Get
                Return ResourceManager.GetString("IDS_Connect_to_RS232", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Connection() As String
            Get
                Return ResourceManager.GetString("IDS_Connection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ConnectionTimeOut() As String
            Get
                Return ResourceManager.GetString("IDS_ConnectionTimeOut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Contrast() As String
            Get
                Return ResourceManager.GetString("IDS_Contrast", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Cool() As String
            Get
                Return ResourceManager.GetString("IDS_Cool", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Create_Project() As String
            Get
                Return ResourceManager.GetString("IDS_Create_Project", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Current_measure() As String
            Get
                Return ResourceManager.GetString("IDS_Current_measure", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Current_value_C() As String
            Get
                Return ResourceManager.GetString("IDS_Current_value_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Disable() As String
            Get
                Return ResourceManager.GetString("IDS_Disable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Enable() As String
            Get
                Return ResourceManager.GetString("IDS_Enable", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_English() As String
            Get
                Return ResourceManager.GetString("IDS_English", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_200() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_201() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_202() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_300() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_301() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_A_302() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_A_302", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_101() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_111() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_111", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_120() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_120", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_121() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_121", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_122() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_122", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_201() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_301() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_301", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_501() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_501", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_510() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_510", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_530() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_530", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_C_999() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_C_999", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_i1d3_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_i1d3_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_i1d3_101() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_i1d3_101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_i1d3_200() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_i1d3_200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_O_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_O_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_101() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_102() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_103() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_200() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_201() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_P_300() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_P_300", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_RS232_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_RS232_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_RS232_101() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_RS232_101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_RS232_102() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_RS232_102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_RS232_200() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_RS232_200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_RS232_201() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_RS232_201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_100() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_100", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_101() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_101", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_102() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_102", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_103() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_103", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_200() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_200", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_201() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_201", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_202() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_202", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_203() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_203", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_204() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_204", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_250() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_250", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_251() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_251", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_ErrMsg_T_252() As String
            Get
                Return ResourceManager.GetString("IDS_ErrMsg_T_252", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Exit() As String
            Get
                Return ResourceManager.GetString("IDS_Exit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_External() As String
            Get
                Return ResourceManager.GetString("IDS_External", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Fail() As String
            Get
                Return ResourceManager.GetString("IDS_Fail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_FailStart() As String
            Get
                Return ResourceManager.GetString("IDS_FailStart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_False() As String
            Get
                Return ResourceManager.GetString("IDS_False", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_File() As String
            Get
                Return ResourceManager.GetString("IDS_File", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Fine_M_tune() As String
            Get
                Return ResourceManager.GetString("IDS_Fine_M_tune", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_FirstCal() As String
            Get
                Return ResourceManager.GetString("IDS_FirstCal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_FontFamily() As String
            Get
                Return ResourceManager.GetString("IDS_FontFamily", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Gain() As String
            Get
                Return ResourceManager.GetString("IDS_Gain", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_GamutCalibration() As String
            Get
                Return ResourceManager.GetString("IDS_GamutCalibration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Green() As String
            Get
                Return ResourceManager.GetString("IDS_Green", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_i1D3_Closeed() As String
            Get
                Return ResourceManager.GetString("IDS_i1D3_Closeed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_i1D3_Opened() As String
            Get
                Return ResourceManager.GetString("IDS_i1D3_Opened", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_i1D3_Retry() As String
            Get
                Return ResourceManager.GetString("IDS_i1D3_Retry", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Initial() As String
            Get
                Return ResourceManager.GetString("IDS_Initial", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Internal() As String
            Get
                Return ResourceManager.GetString("IDS_Internal", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Language() As String
            Get
                Return ResourceManager.GetString("IDS_Language", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Last_measure() As String
            Get
                Return ResourceManager.GetString("IDS_Last_measure", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Level() As String
            Get
                Return ResourceManager.GetString("IDS_Level", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Level_C() As String
            Get
                Return ResourceManager.GetString("IDS_Level_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_MA_WithoutMeas() As String
            Get
                Return ResourceManager.GetString("IDS_MA_WithoutMeas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Manual_Adjust() As String
            Get
                Return ResourceManager.GetString("IDS_Manual_Adjust", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Max_C() As String
            Get
                Return ResourceManager.GetString("IDS_Max_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Measure() As String
            Get
                Return ResourceManager.GetString("IDS_Measure", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Meter_Status() As String
            Get
                Return ResourceManager.GetString("IDS_Meter_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Meter_Type() As String
            Get
                Return ResourceManager.GetString("IDS_Meter_Type", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Min_C() As String
            Get
                Return ResourceManager.GetString("IDS_Min_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Model() As String
            Get
                Return ResourceManager.GetString("IDS_Model", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Monitor() As String
            Get
                Return ResourceManager.GetString("IDS_Monitor", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Monitor_ID() As String
            Get
                Return ResourceManager.GetString("IDS_Monitor_ID", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Monitor_ID_C() As String
            Get
                Return ResourceManager.GetString("IDS_Monitor_ID_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Neutral() As String
            Get
                Return ResourceManager.GetString("IDS_Neutral", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_New_project() As String
            Get
                Return ResourceManager.GetString("IDS_New_project", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_No() As String
            Get
                Return ResourceManager.GetString("IDS_No", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Not_Calibration() As String
            Get
                Return ResourceManager.GetString("IDS_Not_Calibration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Offset() As String
            Get
                Return ResourceManager.GetString("IDS_Offset", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_OK() As String
            Get
                Return ResourceManager.GetString("IDS_OK", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Open() As String
            Get
                Return ResourceManager.GetString("IDS_Open", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Open_i1D3() As String
            Get
                Return ResourceManager.GetString("IDS_Open_i1D3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Open_project() As String
            Get
                Return ResourceManager.GetString("IDS_Open_project", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_OriginalGamut() As String
            Get
                Return ResourceManager.GetString("IDS_OriginalGamut", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Others() As String
            Get
                Return ResourceManager.GetString("IDS_Others", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Please_waiting() As String
            Get
                Return ResourceManager.GetString("IDS_Please_waiting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_001() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_002() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_003() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_004() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_005() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_006() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_006", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_007() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_007", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_008() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_008", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_PopMsg_009() As String
            Get
                Return ResourceManager.GetString("IDS_PopMsg_009", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Produce() As String
            Get
                Return ResourceManager.GetString("IDS_Produce", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Project_Name() As String
            Get
                Return ResourceManager.GetString("IDS_Project_Name", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Project_Status() As String
            Get
                Return ResourceManager.GetString("IDS_Project_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Raw_data() As String
            Get
                Return ResourceManager.GetString("IDS_Raw_data", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Red() As String
            Get
                Return ResourceManager.GetString("IDS_Red", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Restore() As String
            Get
                Return ResourceManager.GetString("IDS_Restore", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Result() As String
            Get
                Return ResourceManager.GetString("IDS_Result", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Row() As String
            Get
                Return ResourceManager.GetString("IDS_Row", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Run() As String
            Get
                Return ResourceManager.GetString("IDS_Run", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Save() As String
            Get
                Return ResourceManager.GetString("IDS_Save", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Save_as_E() As String
            Get
                Return ResourceManager.GetString("IDS_Save_as_E", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Set() As String
            Get
                Return ResourceManager.GetString("IDS_Set", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_SetDefault() As String
            Get
                Return ResourceManager.GetString("IDS_SetDefault", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Settings() As String
            Get
                Return ResourceManager.GetString("IDS_Settings", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Simplified_Chinese() As String
            Get
                Return ResourceManager.GetString("IDS_Simplified_Chinese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Single() As String
            Get
                Return ResourceManager.GetString("IDS_Single", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Status() As String
            Get
                Return ResourceManager.GetString("IDS_Status", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Target_Backlight() As String
            Get
                Return ResourceManager.GetString("IDS_Target_Backlight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Target_BL() As String
            Get
                Return ResourceManager.GetString("IDS_Target_BL", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Target_CT() As String
            Get
                Return ResourceManager.GetString("IDS_Target_CT", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Target_Gamma() As String
            Get
                Return ResourceManager.GetString("IDS_Target_Gamma", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Test_Pattern() As String
            Get
                Return ResourceManager.GetString("IDS_Test_Pattern", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Test_Pattern_C() As String
            Get
                Return ResourceManager.GetString("IDS_Test_Pattern_C", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Tile_Matrix() As String
            Get
                Return ResourceManager.GetString("IDS_Tile_Matrix", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Tools() As String
            Get
                Return ResourceManager.GetString("IDS_Tools", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Track() As String
            Get
                Return ResourceManager.GetString("IDS_Track", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Traditional_Chinese() As String
            Get
                Return ResourceManager.GetString("IDS_Traditional_Chinese", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_True() As String
            Get
                Return ResourceManager.GetString("IDS_True", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_TV_Wall() As String
            Get
                Return ResourceManager.GetString("IDS_TV_Wall", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Version() As String
            Get
                Return ResourceManager.GetString("IDS_Version", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Video_Source() As String
            Get
                Return ResourceManager.GetString("IDS_Video_Source", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Warm() As String
            Get
                Return ResourceManager.GetString("IDS_Warm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarMsg_P_001() As String
            Get
                Return ResourceManager.GetString("IDS_WarMsg_P_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpProgress() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpProgress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpTime_001() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpTime_001", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpTime_002() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpTime_002", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpTime_003() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpTime_003", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpTime_004() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpTime_004", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WarmUpTime_005() As String
            Get
                Return ResourceManager.GetString("IDS_WarmUpTime_005", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_WARNING() As String
            Get
                Return ResourceManager.GetString("IDS_WARNING", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_White() As String
            Get
                Return ResourceManager.GetString("IDS_White", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Write() As String
            Get
                Return ResourceManager.GetString("IDS_Write", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IDS_Yes() As String
            Get
                Return ResourceManager.GetString("IDS_Yes", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
