Imports System.IO.Ports
Imports System.ComponentModel
Imports Microsoft.Win32


Partial Public Class Venus
    Inherits System.Windows.Forms.Form


#Region " Windows 窗體設計工具產生的程式碼 "

    '注意!如果修改此區內的程式，將可能導致無法使用視覺介面工具
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()

        Me.TabPage_TVWall = New System.Windows.Forms.TabPage()
        Me.Panel_TVWall = New System.Windows.Forms.Panel()
        Me.Main_TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage_Adv_Colorimeter = New System.Windows.Forms.TabPage()
        Me.Panel_Colorimeter = New System.Windows.Forms.Panel()
        Me.GroupBox_CurrentMeasure = New System.Windows.Forms.GroupBox()
        Me.CM_cTPValue_Lab = New System.Windows.Forms.Label()
        Me.CM_cLevelValue_Lab = New System.Windows.Forms.Label()
        Me.CM_cIDValue_Lab = New System.Windows.Forms.Label()
        Me.CM_cID_Lab = New System.Windows.Forms.Label()
        Me.CM_cTP_Lab = New System.Windows.Forms.Label()
        Me.CM_cLevel_Lab = New System.Windows.Forms.Label()
        Me.CurrentResult_Lab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel15 = New System.Windows.Forms.TableLayoutPanel()
        Me.C_sx_Lab = New System.Windows.Forms.Label()
        Me.C_sx_v_Lab = New System.Windows.Forms.Label()
        Me.C_sy_Lab = New System.Windows.Forms.Label()
        Me.C_sy_v_Lab = New System.Windows.Forms.Label()
        Me.C_L_Lab = New System.Windows.Forms.Label()
        Me.C_L_v_Lab = New System.Windows.Forms.Label()
        Me.C_X_Lab = New System.Windows.Forms.Label()
        Me.C_X_v_Lab = New System.Windows.Forms.Label()
        Me.C_Y_Lab = New System.Windows.Forms.Label()
        Me.C_Y_v_Lab = New System.Windows.Forms.Label()
        Me.C_Z_Lab = New System.Windows.Forms.Label()
        Me.C_Z_v_Lab = New System.Windows.Forms.Label()
        Me.GroupBox_LastMeasure = New System.Windows.Forms.GroupBox()
        Me.CM_lTPValue_Lab = New System.Windows.Forms.Label()
        Me.CM_lLevelValue_Lab = New System.Windows.Forms.Label()
        Me.CM_lIDValue_Lab = New System.Windows.Forms.Label()
        Me.CM_lID_Lab = New System.Windows.Forms.Label()
        Me.CM_lLevel_Lab = New System.Windows.Forms.Label()
        Me.CM_lTP_Lab = New System.Windows.Forms.Label()
        Me.LastResult_Lab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.L_sx_Lab = New System.Windows.Forms.Label()
        Me.L_sx_v_Lab = New System.Windows.Forms.Label()
        Me.L_sy_Lab = New System.Windows.Forms.Label()
        Me.L_sy_v_Lab = New System.Windows.Forms.Label()
        Me.L_L_Lab = New System.Windows.Forms.Label()
        Me.L_L_v_Lab = New System.Windows.Forms.Label()
        Me.L_X_Lab = New System.Windows.Forms.Label()
        Me.L_X_v_Lab = New System.Windows.Forms.Label()
        Me.L_Y_Lab = New System.Windows.Forms.Label()
        Me.L_Y_v_Lab = New System.Windows.Forms.Label()
        Me.L_Z_Lab = New System.Windows.Forms.Label()
        Me.L_Z_v_Lab = New System.Windows.Forms.Label()
        Me.PictureBox_CM_Title_DivLine = New System.Windows.Forms.PictureBox()
        Me.Label_CM_Title = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CM_Measure = New System.Windows.Forms.Label()
        Me.TabPage_Adv_TestPattern = New System.Windows.Forms.TabPage()
        Me.Panel_TestPattern = New System.Windows.Forms.Panel()
        Me.TP_CT_GroupBox = New System.Windows.Forms.GroupBox()
        Me.TP_CT_Warm_Label = New System.Windows.Forms.Label()
        Me.TP_CT_Neutral_Label = New System.Windows.Forms.Label()
        Me.TP_CT_Cool_Label = New System.Windows.Forms.Label()
        Me.TP_CT_Warm_RadioButton = New System.Windows.Forms.RadioButton()
        Me.TP_CT_Neutral_RadioButton = New System.Windows.Forms.RadioButton()
        Me.TP_CT_Cool_RadioButton = New System.Windows.Forms.RadioButton()
        Me.TP_ID_v_Lab = New System.Windows.Forms.Label()
        Me.TP_ID_Lab = New System.Windows.Forms.Label()
        Me.GroupBox_TP_Level = New System.Windows.Forms.GroupBox()
        Me.TP_All_Lab = New System.Windows.Forms.Label()
        Me.TP_Single_Lab = New System.Windows.Forms.Label()
        Me.TP_LevelMax_Lab = New System.Windows.Forms.Label()
        Me.TP_LevelMax_v_Lab = New System.Windows.Forms.Label()
        Me.TP_LevelMin_Lab = New System.Windows.Forms.Label()
        Me.TP_LevelMin_v_Lab = New System.Windows.Forms.Label()
        Me.TP_All_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_Single_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_Level_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_fakeButton_TP_Set = New System.Windows.Forms.Label()
        Me.PictureBox_TP_Title_DivLine = New System.Windows.Forms.PictureBox()
        Me.Label_TP_Title = New System.Windows.Forms.Label()
        Me.TableLayoutPanel16 = New System.Windows.Forms.TableLayoutPanel()
        Me.TP_White_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TP_Red_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TP_Green_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TP_Blue_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TP_None_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TP_White_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_Red_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_Green_Btn = New System.Windows.Forms.RadioButton()
        Me.TP_Blue_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_White_Lab = New System.Windows.Forms.Label()
        Me.TP_Red_Lab = New System.Windows.Forms.Label()
        Me.TP_Green_Lab = New System.Windows.Forms.Label()
        Me.TP_Blue_Lab = New System.Windows.Forms.Label()
        Me.TP_None_RaBtn = New System.Windows.Forms.RadioButton()
        Me.TP_External_Lab = New System.Windows.Forms.Label()
        Me.TabPage_Adv_ManualAdjust = New System.Windows.Forms.TabPage()
        Me.Panel_ManualAdjust = New System.Windows.Forms.Panel()
        Me.MA_WithoutMesure_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel11 = New System.Windows.Forms.TableLayoutPanel()
        Me.MA_Z_Lab = New System.Windows.Forms.Label()
        Me.MA_Y_Lab = New System.Windows.Forms.Label()
        Me.MA_X_Lab = New System.Windows.Forms.Label()
        Me.MA_L_Lab = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.MA_sx_Lab = New System.Windows.Forms.Label()
        Me.MA_Z_v_Lab = New System.Windows.Forms.Label()
        Me.MA_Y_v_Lab = New System.Windows.Forms.Label()
        Me.MA_X_v_Lab = New System.Windows.Forms.Label()
        Me.MA_L_v_Lab = New System.Windows.Forms.Label()
        Me.MA_sy_v_Lab = New System.Windows.Forms.Label()
        Me.MA_sx_v_Lab = New System.Windows.Forms.Label()
        Me.MA_CIE1931_PictureBox = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.MA_ID_v_Lab = New System.Windows.Forms.Label()
        Me.MA_ID_Lab = New System.Windows.Forms.Label()
        Me.GroupBox_MA_Adjust = New System.Windows.Forms.GroupBox()
        Me.Label_fakeButton_MA_SetDefault = New System.Windows.Forms.Label()
        Me.MA_ValueMin_Lab = New System.Windows.Forms.Label()
        Me.MA_ValueMax_Lab = New System.Windows.Forms.Label()
        Me.MA_ValueMax_v_Lab = New System.Windows.Forms.Label()
        Me.MA_ValueMin_v_Lab = New System.Windows.Forms.Label()
        Me.MA_Value_TextBox = New System.Windows.Forms.TextBox()
        Me.Label_fakeButton_MA_Set = New System.Windows.Forms.Label()
        Me.PictureBox_MA_Title_DivLine = New System.Windows.Forms.PictureBox()
        Me.Label_MA_Title = New System.Windows.Forms.Label()
        Me.MA_CurrentValue_Lab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel9 = New System.Windows.Forms.TableLayoutPanel()
        Me.MA_Others_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.GG_Value_Lab = New System.Windows.Forms.Label()
        Me.GO_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_Green_Gain_Lab = New System.Windows.Forms.Label()
        Me.MA_GGain_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Green_Offset_Lab = New System.Windows.Forms.Label()
        Me.MA_GOffset_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Green_Lab = New System.Windows.Forms.Label()
        Me.MA_Red_PictureBox = New System.Windows.Forms.PictureBox()
        Me.MA_Blue_PictureBox = New System.Windows.Forms.PictureBox()
        Me.MA_Green_PictureBox = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel10 = New System.Windows.Forms.TableLayoutPanel()
        Me.Brightness_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_Bri_RaBtn = New System.Windows.Forms.RadioButton()
        Me.Contrast_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_Cont_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Others_Brightness_Lab = New System.Windows.Forms.Label()
        Me.MA_Others_Contrast_Lab = New System.Windows.Forms.Label()
        Me.MA_Red_Lab = New System.Windows.Forms.Label()
        Me.MA_Blue_Lab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.RG_Value_Lab = New System.Windows.Forms.Label()
        Me.RO_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_ROffset_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Red_Gain_Lab = New System.Windows.Forms.Label()
        Me.MA_RGain_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Red_Offset_Lab = New System.Windows.Forms.Label()
        Me.MA_Others_Lab = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.BG_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_BGain_RaBtn = New System.Windows.Forms.RadioButton()
        Me.BO_Value_Lab = New System.Windows.Forms.Label()
        Me.MA_BOffset_RaBtn = New System.Windows.Forms.RadioButton()
        Me.MA_Blue_Gain_Lab = New System.Windows.Forms.Label()
        Me.MA_Blue_Offset_Lab = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.States_Model_v_Lab = New System.Windows.Forms.Label()
        Me.States_Model_Lab = New System.Windows.Forms.Label()
        Me.States_TarBL_v_Lab = New System.Windows.Forms.Label()
        Me.States_PrjName_Lab = New System.Windows.Forms.Label()
        Me.States_PrjName_v_Lab = New System.Windows.Forms.Label()
        Me.States_TileEnable_v_Lab = New System.Windows.Forms.Label()
        Me.States_TileEnable_Lab = New System.Windows.Forms.Label()
        Me.States_Cols_v_Lab = New System.Windows.Forms.Label()
        Me.States_Cols_Lab = New System.Windows.Forms.Label()
        Me.States_ID_Lab = New System.Windows.Forms.Label()
        Me.States_ID_v_Lab = New System.Windows.Forms.Label()
        Me.States_PrjStatus_Lab = New System.Windows.Forms.Label()
        Me.States_PrjStatus_v_Lab = New System.Windows.Forms.Label()
        Me.States_Source_Lab = New System.Windows.Forms.Label()
        Me.States_Source_v_Lab = New System.Windows.Forms.Label()
        Me.States_TarGA_Lab = New System.Windows.Forms.Label()
        Me.States_TarCT_Lab = New System.Windows.Forms.Label()
        Me.States_TarGA_v_Lab = New System.Windows.Forms.Label()
        Me.States_TarCT_v_Lab = New System.Windows.Forms.Label()
        Me.States_TarBL_Lab = New System.Windows.Forms.Label()
        Me.States_MeterStatus_Lab = New System.Windows.Forms.Label()
        Me.States_MeterType_Lab = New System.Windows.Forms.Label()
        Me.States_MeterStatus_v_Lab = New System.Windows.Forms.Label()
        Me.States_MeterType_v_Lab = New System.Windows.Forms.Label()
        Me.States_ContStatus_Lab = New System.Windows.Forms.Label()
        Me.States_ContStatus_v_Lab = New System.Windows.Forms.Label()
        Me.States_ComPort_Lab = New System.Windows.Forms.Label()
        Me.States_ComPort_v_Lab = New System.Windows.Forms.Label()
        Me.States_Connection_Lab = New System.Windows.Forms.Label()
        Me.States_GamutCalibration_v_Lab = New System.Windows.Forms.Label()
        Me.States_Connection_v_Lab = New System.Windows.Forms.Label()
        Me.States_Rows_Lab = New System.Windows.Forms.Label()
        Me.States_GamutCalibration_Lab = New System.Windows.Forms.Label()
        Me.States_Rows_v_Lab = New System.Windows.Forms.Label()
        Me.PictureBox_Status_DivLine3 = New System.Windows.Forms.PictureBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel7 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel8 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel9 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel10 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel11 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanel12 = New System.Windows.Forms.FlowLayoutPanel()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.NewProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveProjectToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToRS232ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToLANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalibrationTargetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutVenusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Main_Panel = New System.Windows.Forms.Panel()
        Me.Panel_Tab_Advance = New System.Windows.Forms.Panel()
        Me.Label_Tab_Advance = New System.Windows.Forms.Label()
        Me.Panel_Tab_TVWall = New System.Windows.Forms.Panel()
        Me.Label_Tab_TVWall = New System.Windows.Forms.Label()
        Me.PictureBox_Tab_CoverPage_TopRight = New System.Windows.Forms.PictureBox()
        Me.Panel_Advance_Buttons = New System.Windows.Forms.Panel()
        Me.Label_fakeButton_ManualAdjust = New System.Windows.Forms.Label()
        Me.Label_fakeButton_TestPattern = New System.Windows.Forms.Label()
        Me.Label_fakeButton_Colorimeter = New System.Windows.Forms.Label()
        Me.Panel_TVWall_Buttons = New System.Windows.Forms.Panel()
        Me.Label_fakeButton_CalAll = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CalOne = New System.Windows.Forms.Label()
        Me.PictureBox_Tab_CoverPage_Left = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Tab_CoverPage_BottomLeft = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Tab_CoverPage_BottomRight = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Tab_CoverPage_Right = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Tab_CoverPage_TopLeft = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TabBG_Left = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TabBG_Middle = New System.Windows.Forms.PictureBox()
        Me.PictureBox_TabBG_Right = New System.Windows.Forms.PictureBox()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProjectToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenProjectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackUpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToRS232ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalibrationTargetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutVenusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Version_PictureBox = New System.Windows.Forms.PictureBox()
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProjectToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenProjectToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackUp_StripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Restore_StripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Connection_StripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectRS232_StripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalTarget_StripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetCTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetCT_ToolStripMenuItem = New System.Windows.Forms.ToolStripComboBox()
        Me.TargetGammaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetGA_ToolStripMenuItem = New System.Windows.Forms.ToolStripComboBox()
        Me.AboutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutVenusToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComPort01 = New System.IO.Ports.SerialPort(Me.components)
        Me.Main_MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.File_MenuItem_lay1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewPrj_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenPrj_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Save_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileLine01_MenuItem_lay2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveAs_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileLine02_MenuItem_lay2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Exit_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tool_MenuItem_lay1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Backup_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Restore_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OriginalGamut_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Setting_MenuItem_lay1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Connection_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CntSet_MenuItem_lay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorMeter_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenI1D3_MenuItem_lay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CenterPattern_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Language_MenuItem_lay2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.English_MenuItem_lay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TraditionalChinese_MenuItem_lay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimplifiedChinese_MenuItem_lay3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.About_MenuItem_lay1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_Status_DivLine2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Status_DivLine1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Currnet_TableLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox_Icon = New System.Windows.Forms.PictureBox()
        Me.PictureBox_MenuStrip_Top = New System.Windows.Forms.PictureBox()
        Me.PictureBox_MenuStrip_Bottom = New System.Windows.Forms.PictureBox()
        Me.Panel_Status = New System.Windows.Forms.Panel()
        Me.Label_Status_Title = New System.Windows.Forms.Label()
        Me.PictureBox_Status_DivLine0 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Status_Middle = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Status_Bottom = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Status_Top = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.TabPage_TVWall.SuspendLayout()
        Me.Main_TabControl.SuspendLayout()
        Me.TabPage_Adv_Colorimeter.SuspendLayout()
        Me.Panel_Colorimeter.SuspendLayout()
        Me.GroupBox_CurrentMeasure.SuspendLayout()
        Me.TableLayoutPanel15.SuspendLayout()
        Me.GroupBox_LastMeasure.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        CType(Me.PictureBox_CM_Title_DivLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Adv_TestPattern.SuspendLayout()
        Me.Panel_TestPattern.SuspendLayout()
        Me.TP_CT_GroupBox.SuspendLayout()
        Me.GroupBox_TP_Level.SuspendLayout()
        CType(Me.PictureBox_TP_Title_DivLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel16.SuspendLayout()
        CType(Me.TP_White_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TP_Red_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TP_Green_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TP_Blue_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TP_None_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Adv_ManualAdjust.SuspendLayout()
        Me.Panel_ManualAdjust.SuspendLayout()
        Me.TableLayoutPanel11.SuspendLayout()
        CType(Me.MA_CIE1931_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_MA_Adjust.SuspendLayout()
        CType(Me.PictureBox_MA_Title_DivLine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel9.SuspendLayout()
        CType(Me.MA_Others_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.MA_Red_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MA_Blue_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MA_Green_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel10.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox_Status_DivLine3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel7.SuspendLayout()
        Me.FlowLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel9.SuspendLayout()
        Me.FlowLayoutPanel10.SuspendLayout()
        Me.FlowLayoutPanel11.SuspendLayout()
        Me.FlowLayoutPanel12.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Main_Panel.SuspendLayout()
        Me.Panel_Tab_Advance.SuspendLayout()
        Me.Panel_Tab_TVWall.SuspendLayout()
        CType(Me.PictureBox_Tab_CoverPage_TopRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Advance_Buttons.SuspendLayout()
        Me.Panel_TVWall_Buttons.SuspendLayout()
        CType(Me.PictureBox_Tab_CoverPage_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Tab_CoverPage_BottomLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Tab_CoverPage_BottomRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Tab_CoverPage_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Tab_CoverPage_TopLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_TabBG_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_TabBG_Middle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_TabBG_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Version_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Main_MenuStrip.SuspendLayout()
        CType(Me.PictureBox_Status_DivLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Status_DivLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_MenuStrip_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_MenuStrip_Bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Status.SuspendLayout()
        CType(Me.PictureBox_Status_DivLine0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Status_Middle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Status_Bottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Status_Top, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPage_TVWall
        '
        Me.TabPage_TVWall.AllowDrop = True
        Me.TabPage_TVWall.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabPage_TVWall.Controls.Add(Me.Panel_TVWall)
        Me.TabPage_TVWall.Location = New System.Drawing.Point(4, 36)
        Me.TabPage_TVWall.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_TVWall.Name = "TabPage_TVWall"
        Me.TabPage_TVWall.Size = New System.Drawing.Size(635, 419)
        Me.TabPage_TVWall.TabIndex = 0
        Me.TabPage_TVWall.Text = "TV Wall"
        Me.TabPage_TVWall.UseVisualStyleBackColor = True
        '
        'Panel_TVWall
        '
        Me.Panel_TVWall.AutoScroll = True
        Me.Panel_TVWall.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_TVWall.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TVWall.Name = "Panel_TVWall"
        Me.Panel_TVWall.Size = New System.Drawing.Size(635, 419)
        Me.Panel_TVWall.TabIndex = 0
        '
        'Main_TabControl
        '
        Me.Main_TabControl.CausesValidation = False
        Me.Main_TabControl.Controls.Add(Me.TabPage_TVWall)
        Me.Main_TabControl.Controls.Add(Me.TabPage_Adv_Colorimeter)
        Me.Main_TabControl.Controls.Add(Me.TabPage_Adv_TestPattern)
        Me.Main_TabControl.Controls.Add(Me.TabPage_Adv_ManualAdjust)
        Me.Main_TabControl.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_TabControl.ItemSize = New System.Drawing.Size(130, 32)
        Me.Main_TabControl.Location = New System.Drawing.Point(15, 23)
        Me.Main_TabControl.Margin = New System.Windows.Forms.Padding(0)
        Me.Main_TabControl.Name = "Main_TabControl"
        Me.Main_TabControl.Padding = New System.Drawing.Point(35, 5)
        Me.Main_TabControl.SelectedIndex = 0
        Me.Main_TabControl.Size = New System.Drawing.Size(643, 459)
        Me.Main_TabControl.TabIndex = 0
        '
        'TabPage_Adv_Colorimeter
        '
        Me.TabPage_Adv_Colorimeter.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabPage_Adv_Colorimeter.Controls.Add(Me.Panel_Colorimeter)
        Me.TabPage_Adv_Colorimeter.Location = New System.Drawing.Point(4, 36)
        Me.TabPage_Adv_Colorimeter.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Adv_Colorimeter.Name = "TabPage_Adv_Colorimeter"
        Me.TabPage_Adv_Colorimeter.Size = New System.Drawing.Size(635, 419)
        Me.TabPage_Adv_Colorimeter.TabIndex = 1
        Me.TabPage_Adv_Colorimeter.Text = "Colorimeter"
        '
        'Panel_Colorimeter
        '
        Me.Panel_Colorimeter.Controls.Add(Me.GroupBox_CurrentMeasure)
        Me.Panel_Colorimeter.Controls.Add(Me.GroupBox_LastMeasure)
        Me.Panel_Colorimeter.Controls.Add(Me.PictureBox_CM_Title_DivLine)
        Me.Panel_Colorimeter.Controls.Add(Me.Label_CM_Title)
        Me.Panel_Colorimeter.Controls.Add(Me.Label_fakeButton_CM_Measure)
        Me.Panel_Colorimeter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Colorimeter.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Colorimeter.Name = "Panel_Colorimeter"
        Me.Panel_Colorimeter.Size = New System.Drawing.Size(635, 419)
        Me.Panel_Colorimeter.TabIndex = 34
        '
        'GroupBox_CurrentMeasure
        '
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cTPValue_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cLevelValue_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cIDValue_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cID_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cTP_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CM_cLevel_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.CurrentResult_Lab)
        Me.GroupBox_CurrentMeasure.Controls.Add(Me.TableLayoutPanel15)
        Me.GroupBox_CurrentMeasure.Location = New System.Drawing.Point(60, 80)
        Me.GroupBox_CurrentMeasure.Name = "GroupBox_CurrentMeasure"
        Me.GroupBox_CurrentMeasure.Size = New System.Drawing.Size(433, 148)
        Me.GroupBox_CurrentMeasure.TabIndex = 52
        Me.GroupBox_CurrentMeasure.TabStop = False
        Me.GroupBox_CurrentMeasure.Text = "Current measure"
        '
        'CM_cTPValue_Lab
        '
        Me.CM_cTPValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cTPValue_Lab.Location = New System.Drawing.Point(109, 29)
        Me.CM_cTPValue_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_cTPValue_Lab.Name = "CM_cTPValue_Lab"
        Me.CM_cTPValue_Lab.Size = New System.Drawing.Size(71, 24)
        Me.CM_cTPValue_Lab.TabIndex = 38
        Me.CM_cTPValue_Lab.Text = "White"
        Me.CM_cTPValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CM_cLevelValue_Lab
        '
        Me.CM_cLevelValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cLevelValue_Lab.Location = New System.Drawing.Point(237, 29)
        Me.CM_cLevelValue_Lab.Name = "CM_cLevelValue_Lab"
        Me.CM_cLevelValue_Lab.Size = New System.Drawing.Size(40, 24)
        Me.CM_cLevelValue_Lab.TabIndex = 40
        Me.CM_cLevelValue_Lab.Text = "255"
        Me.CM_cLevelValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CM_cIDValue_Lab
        '
        Me.CM_cIDValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cIDValue_Lab.Location = New System.Drawing.Point(373, 29)
        Me.CM_cIDValue_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_cIDValue_Lab.Name = "CM_cIDValue_Lab"
        Me.CM_cIDValue_Lab.Size = New System.Drawing.Size(34, 24)
        Me.CM_cIDValue_Lab.TabIndex = 43
        Me.CM_cIDValue_Lab.Text = "1"
        Me.CM_cIDValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CM_cIDValue_Lab.Visible = False
        '
        'CM_cID_Lab
        '
        Me.CM_cID_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cID_Lab.Font = New System.Drawing.Font("Microsoft JhengHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CM_cID_Lab.Location = New System.Drawing.Point(283, 29)
        Me.CM_cID_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_cID_Lab.Name = "CM_cID_Lab"
        Me.CM_cID_Lab.Size = New System.Drawing.Size(97, 24)
        Me.CM_cID_Lab.TabIndex = 42
        Me.CM_cID_Lab.Text = "顯示器 ID："
        Me.CM_cID_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CM_cID_Lab.Visible = False
        '
        'CM_cTP_Lab
        '
        Me.CM_cTP_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cTP_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CM_cTP_Lab.Location = New System.Drawing.Point(20, 29)
        Me.CM_cTP_Lab.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CM_cTP_Lab.Name = "CM_cTP_Lab"
        Me.CM_cTP_Lab.Size = New System.Drawing.Size(99, 24)
        Me.CM_cTP_Lab.TabIndex = 37
        Me.CM_cTP_Lab.Text = "Test Pattern:"
        Me.CM_cTP_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CM_cLevel_Lab
        '
        Me.CM_cLevel_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_cLevel_Lab.Font = New System.Drawing.Font("Microsoft JhengHei", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CM_cLevel_Lab.Location = New System.Drawing.Point(180, 29)
        Me.CM_cLevel_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_cLevel_Lab.Name = "CM_cLevel_Lab"
        Me.CM_cLevel_Lab.Size = New System.Drawing.Size(60, 24)
        Me.CM_cLevel_Lab.TabIndex = 39
        Me.CM_cLevel_Lab.Text = "級別："
        Me.CM_cLevel_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'CurrentResult_Lab
        '
        Me.CurrentResult_Lab.AutoSize = True
        Me.CurrentResult_Lab.Location = New System.Drawing.Point(20, 59)
        Me.CurrentResult_Lab.Name = "CurrentResult_Lab"
        Me.CurrentResult_Lab.Size = New System.Drawing.Size(48, 21)
        Me.CurrentResult_Lab.TabIndex = 41
        Me.CurrentResult_Lab.Text = "Result"
        Me.CurrentResult_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel15.ColumnCount = 6
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel15.Controls.Add(Me.C_sx_Lab, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_sx_v_Lab, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.C_sy_Lab, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_sy_v_Lab, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.C_L_Lab, 2, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_L_v_Lab, 2, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.C_X_Lab, 3, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_X_v_Lab, 3, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.C_Y_Lab, 4, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_Y_v_Lab, 4, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.C_Z_Lab, 5, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.C_Z_v_Lab, 5, 1)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(25, 83)
        Me.TableLayoutPanel15.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 2
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(376, 51)
        Me.TableLayoutPanel15.TabIndex = 34
        '
        'C_sx_Lab
        '
        Me.C_sx_Lab.AutoSize = True
        Me.C_sx_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_sx_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_sx_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_sx_Lab.Location = New System.Drawing.Point(1, 1)
        Me.C_sx_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_sx_Lab.Name = "C_sx_Lab"
        Me.C_sx_Lab.Size = New System.Drawing.Size(61, 18)
        Me.C_sx_Lab.TabIndex = 0
        Me.C_sx_Lab.Text = "x"
        Me.C_sx_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sx_v_Lab
        '
        Me.C_sx_v_Lab.AutoSize = True
        Me.C_sx_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_sx_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_sx_v_Lab.Location = New System.Drawing.Point(1, 20)
        Me.C_sx_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_sx_v_Lab.Name = "C_sx_v_Lab"
        Me.C_sx_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.C_sx_v_Lab.TabIndex = 4
        Me.C_sx_v_Lab.Text = "0.0000"
        Me.C_sx_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sy_Lab
        '
        Me.C_sy_Lab.AutoSize = True
        Me.C_sy_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_sy_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_sy_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_sy_Lab.Location = New System.Drawing.Point(63, 1)
        Me.C_sy_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_sy_Lab.Name = "C_sy_Lab"
        Me.C_sy_Lab.Size = New System.Drawing.Size(61, 18)
        Me.C_sy_Lab.TabIndex = 5
        Me.C_sy_Lab.Text = "y"
        Me.C_sy_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_sy_v_Lab
        '
        Me.C_sy_v_Lab.AutoSize = True
        Me.C_sy_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_sy_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_sy_v_Lab.Location = New System.Drawing.Point(63, 20)
        Me.C_sy_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_sy_v_Lab.Name = "C_sy_v_Lab"
        Me.C_sy_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.C_sy_v_Lab.TabIndex = 6
        Me.C_sy_v_Lab.Text = "0.0000"
        Me.C_sy_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_L_Lab
        '
        Me.C_L_Lab.AutoSize = True
        Me.C_L_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_L_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_L_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_L_Lab.Location = New System.Drawing.Point(125, 1)
        Me.C_L_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_L_Lab.Name = "C_L_Lab"
        Me.C_L_Lab.Size = New System.Drawing.Size(61, 18)
        Me.C_L_Lab.TabIndex = 7
        Me.C_L_Lab.Text = "L"
        Me.C_L_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_L_v_Lab
        '
        Me.C_L_v_Lab.AutoSize = True
        Me.C_L_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_L_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_L_v_Lab.Location = New System.Drawing.Point(125, 20)
        Me.C_L_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_L_v_Lab.Name = "C_L_v_Lab"
        Me.C_L_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.C_L_v_Lab.TabIndex = 7
        Me.C_L_v_Lab.Text = "0.0000"
        Me.C_L_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_X_Lab
        '
        Me.C_X_Lab.AutoSize = True
        Me.C_X_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_X_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_X_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_X_Lab.Location = New System.Drawing.Point(187, 1)
        Me.C_X_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_X_Lab.Name = "C_X_Lab"
        Me.C_X_Lab.Size = New System.Drawing.Size(61, 18)
        Me.C_X_Lab.TabIndex = 8
        Me.C_X_Lab.Text = "X"
        Me.C_X_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_X_v_Lab
        '
        Me.C_X_v_Lab.AutoSize = True
        Me.C_X_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_X_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_X_v_Lab.Location = New System.Drawing.Point(187, 20)
        Me.C_X_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_X_v_Lab.Name = "C_X_v_Lab"
        Me.C_X_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.C_X_v_Lab.TabIndex = 8
        Me.C_X_v_Lab.Text = "0.0000"
        Me.C_X_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_Y_Lab
        '
        Me.C_Y_Lab.AutoSize = True
        Me.C_Y_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_Y_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_Y_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Y_Lab.Location = New System.Drawing.Point(249, 1)
        Me.C_Y_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_Y_Lab.Name = "C_Y_Lab"
        Me.C_Y_Lab.Size = New System.Drawing.Size(61, 18)
        Me.C_Y_Lab.TabIndex = 8
        Me.C_Y_Lab.Text = "Y"
        Me.C_Y_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_Y_v_Lab
        '
        Me.C_Y_v_Lab.AutoSize = True
        Me.C_Y_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_Y_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Y_v_Lab.Location = New System.Drawing.Point(249, 20)
        Me.C_Y_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_Y_v_Lab.Name = "C_Y_v_Lab"
        Me.C_Y_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.C_Y_v_Lab.TabIndex = 8
        Me.C_Y_v_Lab.Text = "0.0000"
        Me.C_Y_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_Z_Lab
        '
        Me.C_Z_Lab.AutoSize = True
        Me.C_Z_Lab.BackColor = System.Drawing.Color.Silver
        Me.C_Z_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_Z_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Z_Lab.Location = New System.Drawing.Point(311, 1)
        Me.C_Z_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_Z_Lab.Name = "C_Z_Lab"
        Me.C_Z_Lab.Size = New System.Drawing.Size(64, 18)
        Me.C_Z_Lab.TabIndex = 8
        Me.C_Z_Lab.Text = "Z"
        Me.C_Z_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C_Z_v_Lab
        '
        Me.C_Z_v_Lab.AutoSize = True
        Me.C_Z_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C_Z_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C_Z_v_Lab.Location = New System.Drawing.Point(311, 20)
        Me.C_Z_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.C_Z_v_Lab.Name = "C_Z_v_Lab"
        Me.C_Z_v_Lab.Size = New System.Drawing.Size(64, 30)
        Me.C_Z_v_Lab.TabIndex = 8
        Me.C_Z_v_Lab.Text = "0.0000"
        Me.C_Z_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_LastMeasure
        '
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lTPValue_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lLevelValue_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lIDValue_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lID_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lLevel_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.CM_lTP_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.LastResult_Lab)
        Me.GroupBox_LastMeasure.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox_LastMeasure.Location = New System.Drawing.Point(60, 242)
        Me.GroupBox_LastMeasure.Name = "GroupBox_LastMeasure"
        Me.GroupBox_LastMeasure.Size = New System.Drawing.Size(433, 148)
        Me.GroupBox_LastMeasure.TabIndex = 51
        Me.GroupBox_LastMeasure.TabStop = False
        Me.GroupBox_LastMeasure.Text = "Last measure"
        '
        'CM_lTPValue_Lab
        '
        Me.CM_lTPValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_lTPValue_Lab.Location = New System.Drawing.Point(109, 29)
        Me.CM_lTPValue_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_lTPValue_Lab.Name = "CM_lTPValue_Lab"
        Me.CM_lTPValue_Lab.Size = New System.Drawing.Size(71, 24)
        Me.CM_lTPValue_Lab.TabIndex = 45
        Me.CM_lTPValue_Lab.Text = "White"
        Me.CM_lTPValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CM_lLevelValue_Lab
        '
        Me.CM_lLevelValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_lLevelValue_Lab.Location = New System.Drawing.Point(237, 29)
        Me.CM_lLevelValue_Lab.Name = "CM_lLevelValue_Lab"
        Me.CM_lLevelValue_Lab.Size = New System.Drawing.Size(40, 24)
        Me.CM_lLevelValue_Lab.TabIndex = 47
        Me.CM_lLevelValue_Lab.Text = "255"
        Me.CM_lLevelValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'CM_lIDValue_Lab
        '
        Me.CM_lIDValue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_lIDValue_Lab.Location = New System.Drawing.Point(373, 29)
        Me.CM_lIDValue_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_lIDValue_Lab.Name = "CM_lIDValue_Lab"
        Me.CM_lIDValue_Lab.Size = New System.Drawing.Size(34, 24)
        Me.CM_lIDValue_Lab.TabIndex = 50
        Me.CM_lIDValue_Lab.Text = "1"
        Me.CM_lIDValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.CM_lIDValue_Lab.Visible = False
        '
        'CM_lID_Lab
        '
        Me.CM_lID_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_lID_Lab.Location = New System.Drawing.Point(283, 29)
        Me.CM_lID_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_lID_Lab.Name = "CM_lID_Lab"
        Me.CM_lID_Lab.Size = New System.Drawing.Size(97, 24)
        Me.CM_lID_Lab.TabIndex = 49
        Me.CM_lID_Lab.Text = "Monitor ID :"
        Me.CM_lID_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CM_lID_Lab.Visible = False
        '
        'CM_lLevel_Lab
        '
        Me.CM_lLevel_Lab.BackColor = System.Drawing.Color.Transparent
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

#End Region



End Class
