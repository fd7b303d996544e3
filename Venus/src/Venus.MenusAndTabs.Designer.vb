Imports System.Net.Mail
Imports Microsoft.Win32
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.IO
Partial Public Class Venus
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venus))
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(75, 43)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        Me.BackUpToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.BackUpToolStripMenuItem.Name = "BackUpToolStripMenuItem"
        Me.BackUpToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BackUpToolStripMenuItem.Text = "Back up"
        Me.RestoreToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.RestoreToolStripMenuItem.Name = "RestoreToolStripMenuItem"
        Me.RestoreToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RestoreToolStripMenuItem.Text = "Restore"
        Me.SettingsToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(92, 43)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        Me.ConnectionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToRS232ToolStripMenuItem, Me.ConnectToLANToolStripMenuItem})
        Me.ConnectionToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ConnectionToolStripMenuItem.Name = "ConnectionToolStripMenuItem"
        Me.ConnectionToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ConnectionToolStripMenuItem.Text = "Connection"
        Me.ConnectToRS232ToolStripMenuItem.Name = "ConnectToRS232ToolStripMenuItem"
        Me.ConnectToRS232ToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ConnectToRS232ToolStripMenuItem.Text = "Connect to RS232"
        Me.ConnectToLANToolStripMenuItem.Enabled = False
        Me.ConnectToLANToolStripMenuItem.Name = "ConnectToLANToolStripMenuItem"
        Me.ConnectToLANToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ConnectToLANToolStripMenuItem.Text = "Connect to LAN"
        Me.CalibrationTargetToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.CalibrationTargetToolStripMenuItem.Name = "CalibrationTargetToolStripMenuItem"
        Me.CalibrationTargetToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CalibrationTargetToolStripMenuItem.Text = "Calibration target"
        Me.HelpToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(80, 43)
        Me.HelpToolStripMenuItem.Text = "About"
        Me.AboutVenusToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.AboutVenusToolStripMenuItem.Name = "AboutVenusToolStripMenuItem"
        Me.AboutVenusToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutVenusToolStripMenuItem.Text = "About Venus"
        Me.Main_Panel.BackColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.Main_Panel.Controls.Add(Me.Panel_Tab_Advance)
        Me.Main_Panel.Controls.Add(Me.Panel_Tab_TVWall)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_TopRight)
        Me.Main_Panel.Controls.Add(Me.Panel_Advance_Buttons)
        Me.Main_Panel.Controls.Add(Me.Panel_TVWall_Buttons)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_Left)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_BottomLeft)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_BottomRight)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_Right)
        Me.Main_Panel.Controls.Add(Me.PictureBox_Tab_CoverPage_TopLeft)
        Me.Main_Panel.Controls.Add(Me.Main_TabControl)
        Me.Main_Panel.Controls.Add(Me.PictureBox_TabBG_Left)
        Me.Main_Panel.Controls.Add(Me.PictureBox_TabBG_Middle)
        Me.Main_Panel.Controls.Add(Me.PictureBox_TabBG_Right)
        Me.Main_Panel.Location = New System.Drawing.Point(12, 71)
        Me.Main_Panel.Name = "Main_Panel"
        Me.Main_Panel.Size = New System.Drawing.Size(816, 495)
        Me.Main_Panel.TabIndex = 1
        Me.Panel_Tab_Advance.BackgroundImage = My.Resources.Resources.tab_Advance
        Me.Panel_Tab_Advance.Controls.Add(Me.Label_Tab_Advance)
        Me.Panel_Tab_Advance.Location = New System.Drawing.Point(150, 0)
        Me.Panel_Tab_Advance.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Tab_Advance.Name = "Panel_Tab_Advance"
        Me.Panel_Tab_Advance.Size = New System.Drawing.Size(132, 38)
        Me.Panel_Tab_Advance.TabIndex = 27
        Me.Label_Tab_Advance.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tab_Advance.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tab_Advance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Label_Tab_Advance.Location = New System.Drawing.Point(0, 0)
        Me.Label_Tab_Advance.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_Tab_Advance.Name = "Label_Tab_Advance"
        Me.Label_Tab_Advance.Padding = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.Label_Tab_Advance.Size = New System.Drawing.Size(132, 38)
        Me.Label_Tab_Advance.TabIndex = 0
        Me.Label_Tab_Advance.Text = "Advance"
        Me.Label_Tab_Advance.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Panel_Tab_TVWall.BackgroundImage = My.Resources.Resources.tab_TV_Wall_click
        Me.Panel_Tab_TVWall.Controls.Add(Me.Label_Tab_TVWall)
        Me.Panel_Tab_TVWall.Location = New System.Drawing.Point(15, 0)
        Me.Panel_Tab_TVWall.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Tab_TVWall.Name = "Panel_Tab_TVWall"
        Me.Panel_Tab_TVWall.Size = New System.Drawing.Size(135, 38)
        Me.Panel_Tab_TVWall.TabIndex = 26
        Me.Label_Tab_TVWall.BackColor = System.Drawing.Color.Transparent
        Me.Label_Tab_TVWall.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Tab_TVWall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(57, Byte), Integer))
        Me.Label_Tab_TVWall.Location = New System.Drawing.Point(0, 0)
        Me.Label_Tab_TVWall.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_Tab_TVWall.Name = "Label_Tab_TVWall"
        Me.Label_Tab_TVWall.Padding = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.Label_Tab_TVWall.Size = New System.Drawing.Size(135, 38)
        Me.Label_Tab_TVWall.TabIndex = 25
        Me.Label_Tab_TVWall.Text = "Display Wall"
        Me.Label_Tab_TVWall.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.PictureBox_Tab_CoverPage_TopRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.PictureBox_Tab_CoverPage_TopRight.BackgroundImage = My.Resources.Resources.tab_coverpage_bg_top_right
        Me.PictureBox_Tab_CoverPage_TopRight.Location = New System.Drawing.Point(653, 55)
        Me.PictureBox_Tab_CoverPage_TopRight.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_TopRight.Name = "PictureBox_Tab_CoverPage_TopRight"
        Me.PictureBox_Tab_CoverPage_TopRight.Size = New System.Drawing.Size(5, 5)
        Me.PictureBox_Tab_CoverPage_TopRight.TabIndex = 18
        Me.PictureBox_Tab_CoverPage_TopRight.TabStop = False
        Me.Panel_Advance_Buttons.Controls.Add(Me.Label_fakeButton_ManualAdjust)
        Me.Panel_Advance_Buttons.Controls.Add(Me.Label_fakeButton_TestPattern)
        Me.Panel_Advance_Buttons.Controls.Add(Me.Label_fakeButton_Colorimeter)
        Me.Panel_Advance_Buttons.Location = New System.Drawing.Point(658, 255)
        Me.Panel_Advance_Buttons.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Advance_Buttons.Name = "Panel_Advance_Buttons"
        Me.Panel_Advance_Buttons.Size = New System.Drawing.Size(148, 224)
        Me.Panel_Advance_Buttons.TabIndex = 24
        Me.Label_fakeButton_ManualAdjust.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_ManualAdjust.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_ManualAdjust.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_ManualAdjust.Image = My.Resources.Resources.button_purple_bg_normal
        Me.Label_fakeButton_ManualAdjust.Location = New System.Drawing.Point(3, 129)
        Me.Label_fakeButton_ManualAdjust.Name = "Label_fakeButton_ManualAdjust"
        Me.Label_fakeButton_ManualAdjust.Size = New System.Drawing.Size(143, 51)
        Me.Label_fakeButton_ManualAdjust.TabIndex = 7
        Me.Label_fakeButton_ManualAdjust.Text = "Manual Adjust"
        Me.Label_fakeButton_ManualAdjust.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_ManualAdjust.UseCompatibleTextRendering = True
        Me.Label_fakeButton_TestPattern.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_TestPattern.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_TestPattern.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_TestPattern.Image = My.Resources.Resources.button_purple_bg_normal
        Me.Label_fakeButton_TestPattern.Location = New System.Drawing.Point(3, 79)
        Me.Label_fakeButton_TestPattern.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_TestPattern.Name = "Label_fakeButton_TestPattern"
        Me.Label_fakeButton_TestPattern.Size = New System.Drawing.Size(143, 51)
        Me.Label_fakeButton_TestPattern.TabIndex = 6
        Me.Label_fakeButton_TestPattern.Text = "Test Pattern"
        Me.Label_fakeButton_TestPattern.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_TestPattern.UseCompatibleTextRendering = True
        Me.Label_fakeButton_Colorimeter.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_Colorimeter.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_Colorimeter.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_Colorimeter.Image = My.Resources.Resources.button_purple_bg_normal
        Me.Label_fakeButton_Colorimeter.Location = New System.Drawing.Point(3, 29)
        Me.Label_fakeButton_Colorimeter.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_Colorimeter.Name = "Label_fakeButton_Colorimeter"
        Me.Label_fakeButton_Colorimeter.Size = New System.Drawing.Size(143, 51)
        Me.Label_fakeButton_Colorimeter.TabIndex = 5
        Me.Label_fakeButton_Colorimeter.Text = "Colorimeter"
        Me.Label_fakeButton_Colorimeter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_Colorimeter.UseCompatibleTextRendering = True
        Me.Panel_TVWall_Buttons.Controls.Add(Me.Label_fakeButton_CalAll)
        Me.Panel_TVWall_Buttons.Controls.Add(Me.Label_fakeButton_CalOne)
        Me.Panel_TVWall_Buttons.Location = New System.Drawing.Point(658, 23)
        Me.Panel_TVWall_Buttons.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_TVWall_Buttons.Name = "Panel_TVWall_Buttons"
        Me.Panel_TVWall_Buttons.Size = New System.Drawing.Size(148, 224)
        Me.Panel_TVWall_Buttons.TabIndex = 23
        Me.Label_fakeButton_CalAll.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_CalAll.Enabled = False
        Me.Label_fakeButton_CalAll.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CalAll.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CalAll.Image = My.Resources.Resources.button_purple_bg_normal
        Me.Label_fakeButton_CalAll.Location = New System.Drawing.Point(3, 79)
        Me.Label_fakeButton_CalAll.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CalAll.Name = "Label_fakeButton_CalAll"
        Me.Label_fakeButton_CalAll.Size = New System.Drawing.Size(143, 51)
        Me.Label_fakeButton_CalAll.TabIndex = 2
        Me.Label_fakeButton_CalAll.Text = "Calibrate All"
        Me.Label_fakeButton_CalAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CalAll.UseCompatibleTextRendering = True
        Me.Label_fakeButton_CalOne.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_CalOne.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CalOne.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CalOne.Image = My.Resources.Resources.button_purple_bg_normal
        Me.Label_fakeButton_CalOne.Location = New System.Drawing.Point(3, 29)
        Me.Label_fakeButton_CalOne.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CalOne.Name = "Label_fakeButton_CalOne"
        Me.Label_fakeButton_CalOne.Size = New System.Drawing.Size(143, 51)
        Me.Label_fakeButton_CalOne.TabIndex = 0
        Me.Label_fakeButton_CalOne.Text = "Calibrate Single"
        Me.Label_fakeButton_CalOne.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CalOne.UseCompatibleTextRendering = True
        Me.PictureBox_Tab_CoverPage_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.PictureBox_Tab_CoverPage_Left.BackgroundImage = My.Resources.Resources.tab_coverpage_bg_left
        Me.PictureBox_Tab_CoverPage_Left.Location = New System.Drawing.Point(14, 59)
        Me.PictureBox_Tab_CoverPage_Left.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_Left.Name = "PictureBox_Tab_CoverPage_Left"
        Me.PictureBox_Tab_CoverPage_Left.Size = New System.Drawing.Size(5, 420)
        Me.PictureBox_Tab_CoverPage_Left.TabIndex = 22
        Me.PictureBox_Tab_CoverPage_Left.TabStop = False
        Me.PictureBox_Tab_CoverPage_BottomLeft.BackgroundImage = My.Resources.Resources.tab_coverpage_bg_bottom
        Me.PictureBox_Tab_CoverPage_BottomLeft.Location = New System.Drawing.Point(15, 478)
        Me.PictureBox_Tab_CoverPage_BottomLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_BottomLeft.Name = "PictureBox_Tab_CoverPage_BottomLeft"
        Me.PictureBox_Tab_CoverPage_BottomLeft.Size = New System.Drawing.Size(638, 5)
        Me.PictureBox_Tab_CoverPage_BottomLeft.TabIndex = 21
        Me.PictureBox_Tab_CoverPage_BottomLeft.TabStop = False
        Me.PictureBox_Tab_CoverPage_BottomRight.Location = New System.Drawing.Point(653, 478)
        Me.PictureBox_Tab_CoverPage_BottomRight.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_BottomRight.Name = "PictureBox_Tab_CoverPage_BottomRight"
        Me.PictureBox_Tab_CoverPage_BottomRight.Size = New System.Drawing.Size(5, 5)
        Me.PictureBox_Tab_CoverPage_BottomRight.TabIndex = 20
        Me.PictureBox_Tab_CoverPage_BottomRight.TabStop = False
        Me.PictureBox_Tab_CoverPage_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.PictureBox_Tab_CoverPage_Right.BackgroundImage = My.Resources.Resources.tab_coverpage_bg_right
        Me.PictureBox_Tab_CoverPage_Right.Location = New System.Drawing.Point(653, 58)
        Me.PictureBox_Tab_CoverPage_Right.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_Right.Name = "PictureBox_Tab_CoverPage_Right"
        Me.PictureBox_Tab_CoverPage_Right.Size = New System.Drawing.Size(5, 420)
        Me.PictureBox_Tab_CoverPage_Right.TabIndex = 19
        Me.PictureBox_Tab_CoverPage_Right.TabStop = False
        Me.PictureBox_Tab_CoverPage_TopLeft.BackgroundImage = My.Resources.Resources.tab_coverpage_bg_top
        Me.PictureBox_Tab_CoverPage_TopLeft.Location = New System.Drawing.Point(15, 5)
        Me.PictureBox_Tab_CoverPage_TopLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Tab_CoverPage_TopLeft.Name = "PictureBox_Tab_CoverPage_TopLeft"
        Me.PictureBox_Tab_CoverPage_TopLeft.Size = New System.Drawing.Size(643, 38)
        Me.PictureBox_Tab_CoverPage_TopLeft.TabIndex = 14
        Me.PictureBox_Tab_CoverPage_TopLeft.TabStop = False
        Me.PictureBox_TabBG_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.PictureBox_TabBG_Left.BackgroundImage = My.Resources.Resources.tab_bg_left
        Me.PictureBox_TabBG_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox_TabBG_Left.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_TabBG_Left.Name = "PictureBox_TabBG_Left"
        Me.PictureBox_TabBG_Left.Size = New System.Drawing.Size(10, 495)
        Me.PictureBox_TabBG_Left.TabIndex = 15
        Me.PictureBox_TabBG_Left.TabStop = False
        Me.PictureBox_TabBG_Middle.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.PictureBox_TabBG_Middle.BackgroundImage = My.Resources.Resources.tab_bg_middle
        Me.PictureBox_TabBG_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_TabBG_Middle.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_TabBG_Middle.Name = "PictureBox_TabBG_Middle"
        Me.PictureBox_TabBG_Middle.Size = New System.Drawing.Size(806, 495)
        Me.PictureBox_TabBG_Middle.TabIndex = 16
        Me.PictureBox_TabBG_Middle.TabStop = False
        Me.PictureBox_TabBG_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.PictureBox_TabBG_Right.BackgroundImage = My.Resources.Resources.tab_bg_right
        Me.PictureBox_TabBG_Right.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox_TabBG_Right.Location = New System.Drawing.Point(806, 0)
        Me.PictureBox_TabBG_Right.Name = "PictureBox_TabBG_Right"
        Me.PictureBox_TabBG_Right.Size = New System.Drawing.Size(10, 495)
        Me.PictureBox_TabBG_Right.TabIndex = 17
        Me.PictureBox_TabBG_Right.TabStop = False
        Me.FileToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(55, 43)
        Me.FileToolStripMenuItem.Text = "File"
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(12, 43)
        Me.FileToolStripMenuItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.FileToolStripMenuItem1.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(55, 43)
        Me.FileToolStripMenuItem1.Text = "File"
        Me.NewProjectToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.NewProjectToolStripMenuItem1.Name = "NewProjectToolStripMenuItem1"
        Me.NewProjectToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.NewProjectToolStripMenuItem1.Text = "New Project"
        Me.OpenProjectToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenProjectToolStripMenuItem.Name = "OpenProjectToolStripMenuItem"
        Me.OpenProjectToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenProjectToolStripMenuItem.Text = "Open Project"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        Me.SaveToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        Me.SaveAsToolStripMenuItem2.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsToolStripMenuItem2.Name = "SaveAsToolStripMenuItem2"
        Me.SaveAsToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.SaveAsToolStripMenuItem2.Text = "Save as ..."
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(149, 6)
        Me.ExitToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem1.Text = "Exit"
        Me.ToolsToolStripMenuItem1.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.ToolsToolStripMenuItem1.Name = "ToolsToolStripMenuItem1"
        Me.ToolsToolStripMenuItem1.Size = New System.Drawing.Size(75, 43)
        Me.ToolsToolStripMenuItem1.Text = "Tools"
        Me.BackUpToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.BackUpToolStripMenuItem1.Name = "BackUpToolStripMenuItem1"
        Me.BackUpToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.BackUpToolStripMenuItem1.Text = "Back up"
        Me.RestoreToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.RestoreToolStripMenuItem1.Name = "RestoreToolStripMenuItem1"
        Me.RestoreToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.RestoreToolStripMenuItem1.Text = "Restore"
        Me.SettingsToolStripMenuItem1.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem1.ForeColor = System.Drawing.Color.White
        Me.SettingsToolStripMenuItem1.Name = "SettingsToolStripMenuItem1"
        Me.SettingsToolStripMenuItem1.Size = New System.Drawing.Size(92, 43)
        Me.SettingsToolStripMenuItem1.Text = "Settings"
        Me.ConnectionToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToRS232ToolStripMenuItem1})
        Me.ConnectionToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ConnectionToolStripMenuItem1.Name = "ConnectionToolStripMenuItem1"
        Me.ConnectionToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.ConnectionToolStripMenuItem1.Text = "Connection"
        Me.ConnectToRS232ToolStripMenuItem1.Name = "ConnectToRS232ToolStripMenuItem1"
        Me.ConnectToRS232ToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ConnectToRS232ToolStripMenuItem1.Text = "Connect to RS232"
        Me.CalibrationTargetToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalibrationTargetToolStripMenuItem1.Name = "CalibrationTargetToolStripMenuItem1"
        Me.CalibrationTargetToolStripMenuItem1.Size = New System.Drawing.Size(159, 22)
        Me.CalibrationTargetToolStripMenuItem1.Text = "Calibration target"
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutVenusToolStripMenuItem1})
        Me.AboutToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(80, 43)
        Me.AboutToolStripMenuItem.Text = "About"
        Me.AboutVenusToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutVenusToolStripMenuItem1.Name = "AboutVenusToolStripMenuItem1"
        Me.AboutVenusToolStripMenuItem1.Size = New System.Drawing.Size(139, 22)
        Me.AboutVenusToolStripMenuItem1.Text = "About Venus"
        Me.Version_PictureBox.Image = CType(resources.GetObject("Version_PictureBox.Image"), System.Drawing.Image)
        Me.Version_PictureBox.Location = New System.Drawing.Point(12, 569)
        Me.Version_PictureBox.Name = "Version_PictureBox"
        Me.Version_PictureBox.Size = New System.Drawing.Size(65, 37)
        Me.Version_PictureBox.TabIndex = 2
        Me.Version_PictureBox.TabStop = False
        Me.AToolStripMenuItem.Image = My.Resources.Resources.Icon
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        Me.AToolStripMenuItem.Size = New System.Drawing.Size(28, 43)
        Me.FileToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProjectToolStripMenuItem2, Me.OpenProjectToolStripMenuItem1, Me.ToolStripSeparator4, Me.SaveToolStripMenuItem1, Me.SaveAsToolStripMenuItem3, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem2.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Size = New System.Drawing.Size(55, 43)
        Me.FileToolStripMenuItem2.Text = "File"
        Me.NewProjectToolStripMenuItem2.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.NewProjectToolStripMenuItem2.Name = "NewProjectToolStripMenuItem2"
        Me.NewProjectToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.NewProjectToolStripMenuItem2.Text = "New Project"
        Me.OpenProjectToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.OpenProjectToolStripMenuItem1.Name = "OpenProjectToolStripMenuItem1"
        Me.OpenProjectToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.OpenProjectToolStripMenuItem1.Text = "Open Project"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(135, 6)
        Me.SaveToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.SaveToolStripMenuItem1.Text = "Save "
        Me.SaveAsToolStripMenuItem3.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.SaveAsToolStripMenuItem3.Name = "SaveAsToolStripMenuItem3"
        Me.SaveAsToolStripMenuItem3.Size = New System.Drawing.Size(138, 22)
        Me.SaveAsToolStripMenuItem3.Text = "Save as ..."
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(135, 6)
        Me.ExitToolStripMenuItem2.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(138, 22)
        Me.ExitToolStripMenuItem2.Text = "Exit"
        Me.ToolsToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackUp_StripMenuItem, Me.Restore_StripMenuItem})
        Me.ToolsToolStripMenuItem2.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.ToolsToolStripMenuItem2.Name = "ToolsToolStripMenuItem2"
        Me.ToolsToolStripMenuItem2.Size = New System.Drawing.Size(75, 43)
        Me.ToolsToolStripMenuItem2.Text = "Tools"
        Me.BackUp_StripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.BackUp_StripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BackUp_StripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.BackUp_StripMenuItem.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.BackUp_StripMenuItem.Name = "BackUp_StripMenuItem"
        Me.BackUp_StripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.BackUp_StripMenuItem.Text = "Back up"
        Me.Restore_StripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.Restore_StripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Restore_StripMenuItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Restore_StripMenuItem.Name = "Restore_StripMenuItem"
        Me.Restore_StripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.Restore_StripMenuItem.Text = "Restore"
        Me.SettingsToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Connection_StripMenuItem, Me.CalTarget_StripMenuItem})
        Me.SettingsToolStripMenuItem2.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SettingsToolStripMenuItem2.ForeColor = System.Drawing.Color.White
        Me.SettingsToolStripMenuItem2.Name = "SettingsToolStripMenuItem2"
        Me.SettingsToolStripMenuItem2.Size = New System.Drawing.Size(92, 43)
        Me.SettingsToolStripMenuItem2.Text = "Settings"
        Me.Connection_StripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectRS232_StripMenuItem})
        Me.Connection_StripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Connection_StripMenuItem.Name = "Connection_StripMenuItem"
        Me.Connection_StripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.Connection_StripMenuItem.Text = "Connection"
        Me.ConnectRS232_StripMenuItem.Checked = True
        Me.ConnectRS232_StripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ConnectRS232_StripMenuItem.Name = "ConnectRS232_StripMenuItem"
        Me.ConnectRS232_StripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ConnectRS232_StripMenuItem.Text = "Connect To RS232"
        Me.CalTarget_StripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TargetCTToolStripMenuItem, Me.TargetGammaToolStripMenuItem})
        Me.CalTarget_StripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalTarget_StripMenuItem.Name = "CalTarget_StripMenuItem"
        Me.CalTarget_StripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CalTarget_StripMenuItem.Text = "Calibration target"
        Me.TargetCTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TargetCT_ToolStripMenuItem})
        Me.TargetCTToolStripMenuItem.Name = "TargetCTToolStripMenuItem"
        Me.TargetCTToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TargetCTToolStripMenuItem.Text = "Target CT"
        Me.TargetCT_ToolStripMenuItem.Items.AddRange(New Object() {"Cool", "Neutral", "Warm"})
        Me.TargetCT_ToolStripMenuItem.Name = "TargetCT_ToolStripMenuItem"
        Me.TargetCT_ToolStripMenuItem.Size = New System.Drawing.Size(152, 20)
        Me.TargetGammaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TargetGA_ToolStripMenuItem})
        Me.TargetGammaToolStripMenuItem.Name = "TargetGammaToolStripMenuItem"
        Me.TargetGammaToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.TargetGammaToolStripMenuItem.Text = "Target Gamma"
        Me.TargetGA_ToolStripMenuItem.Items.AddRange(New Object() {"2.4", "2.2", "1.8"})
        Me.TargetGA_ToolStripMenuItem.Name = "TargetGA_ToolStripMenuItem"
        Me.TargetGA_ToolStripMenuItem.Size = New System.Drawing.Size(152, 20)
        Me.AboutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutVenusToolStripMenuItem2})
        Me.AboutsToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.AboutsToolStripMenuItem.Name = "AboutsToolStripMenuItem"
        Me.AboutsToolStripMenuItem.Size = New System.Drawing.Size(80, 43)
        Me.AboutsToolStripMenuItem.Text = "About"
        Me.AboutVenusToolStripMenuItem2.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AboutVenusToolStripMenuItem2.Name = "AboutVenusToolStripMenuItem2"
        Me.AboutVenusToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.AboutVenusToolStripMenuItem2.Text = "About Venus"
        Me.ComPort01.BaudRate = 19200
        Me.Main_MenuStrip.AutoSize = False
        Me.Main_MenuStrip.BackgroundImage = My.Resources.Resources.menu_bar_right
        Me.Main_MenuStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Main_MenuStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.Main_MenuStrip.Font = New System.Drawing.Font("Gill Sans MT", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Main_MenuStrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.Main_MenuStrip.ImageScalingSize = New System.Drawing.Size(0, 0)
        Me.Main_MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.File_MenuItem_lay1, Me.Tool_MenuItem_lay1, Me.Setting_MenuItem_lay1, Me.About_MenuItem_lay1})
        Me.Main_MenuStrip.Location = New System.Drawing.Point(0, 8)
        Me.Main_MenuStrip.Name = "Main_MenuStrip"
        Me.Main_MenuStrip.Padding = New System.Windows.Forms.Padding(53, 0, 0, 0)
        Me.Main_MenuStrip.Size = New System.Drawing.Size(1078, 32)
        Me.Main_MenuStrip.TabIndex = 3
        Me.Main_MenuStrip.Text = " "
        Me.File_MenuItem_lay1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.File_MenuItem_lay1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewPrj_MenuItem_lay2, Me.OpenPrj_MenuItem_lay2, Me.Save_MenuItem_lay2, Me.FileLine01_MenuItem_lay2, Me.SaveAs_MenuItem_lay2, Me.FileLine02_MenuItem_lay2, Me.Exit_MenuItem_lay2})
        Me.File_MenuItem_lay1.Font = New System.Drawing.Font("Gill Sans MT", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File_MenuItem_lay1.ForeColor = System.Drawing.Color.White
        Me.File_MenuItem_lay1.Name = "File_MenuItem_lay1"
        Me.File_MenuItem_lay1.Padding = New System.Windows.Forms.Padding(17, 0, 0, 0)
        Me.File_MenuItem_lay1.ShowShortcutKeys = False
        Me.File_MenuItem_lay1.Size = New System.Drawing.Size(66, 32)
        Me.File_MenuItem_lay1.Text = "File"
        Me.NewPrj_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.NewPrj_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.NewPrj_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewPrj_MenuItem_lay2.Name = "NewPrj_MenuItem_lay2"
        Me.NewPrj_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.NewPrj_MenuItem_lay2.ShowShortcutKeys = False
        Me.NewPrj_MenuItem_lay2.Size = New System.Drawing.Size(158, 26)
        Me.NewPrj_MenuItem_lay2.Text = "New Project"
        Me.OpenPrj_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.OpenPrj_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OpenPrj_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenPrj_MenuItem_lay2.Name = "OpenPrj_MenuItem_lay2"
        Me.OpenPrj_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.OpenPrj_MenuItem_lay2.ShowShortcutKeys = False
        Me.OpenPrj_MenuItem_lay2.Size = New System.Drawing.Size(158, 26)
        Me.OpenPrj_MenuItem_lay2.Text = "Open Project"
        Me.Save_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.Save_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Save_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Save_MenuItem_lay2.Name = "Save_MenuItem_lay2"
        Me.Save_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Save_MenuItem_lay2.ShowShortcutKeys = False
        Me.Save_MenuItem_lay2.Size = New System.Drawing.Size(158, 26)
        Me.Save_MenuItem_lay2.Text = "Save"
        Me.FileLine01_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.FileLine01_MenuItem_lay2.Name = "FileLine01_MenuItem_lay2"
        Me.FileLine01_MenuItem_lay2.Size = New System.Drawing.Size(155, 6)
        Me.SaveAs_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.SaveAs_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SaveAs_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAs_MenuItem_lay2.Name = "SaveAs_MenuItem_lay2"
        Me.SaveAs_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.SaveAs_MenuItem_lay2.ShowShortcutKeys = False
        Me.SaveAs_MenuItem_lay2.Size = New System.Drawing.Size(158, 26)
        Me.SaveAs_MenuItem_lay2.Text = "Save as ..."
        Me.FileLine02_MenuItem_lay2.Name = "FileLine02_MenuItem_lay2"
        Me.FileLine02_MenuItem_lay2.Size = New System.Drawing.Size(155, 6)
        Me.Exit_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.Exit_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Exit_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Exit_MenuItem_lay2.Name = "Exit_MenuItem_lay2"
        Me.Exit_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Exit_MenuItem_lay2.ShowShortcutKeys = False
        Me.Exit_MenuItem_lay2.Size = New System.Drawing.Size(158, 26)
        Me.Exit_MenuItem_lay2.Text = "Exit"
        Me.Tool_MenuItem_lay1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Backup_MenuItem_lay2, Me.Restore_MenuItem_lay2, Me.OriginalGamut_MenuItem_lay2})
        Me.Tool_MenuItem_lay1.Font = New System.Drawing.Font("Gill Sans MT", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tool_MenuItem_lay1.ForeColor = System.Drawing.Color.White
        Me.Tool_MenuItem_lay1.Name = "Tool_MenuItem_lay1"
        Me.Tool_MenuItem_lay1.Padding = New System.Windows.Forms.Padding(17, 0, 0, 0)
        Me.Tool_MenuItem_lay1.ShowShortcutKeys = False
        Me.Tool_MenuItem_lay1.Size = New System.Drawing.Size(85, 32)
        Me.Tool_MenuItem_lay1.Text = "Tools"
        Me.Backup_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.Backup_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Backup_MenuItem_lay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Backup_MenuItem_lay2.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.Backup_MenuItem_lay2.Name = "Backup_MenuItem_lay2"
        Me.Backup_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Backup_MenuItem_lay2.ShowShortcutKeys = False
        Me.Backup_MenuItem_lay2.Size = New System.Drawing.Size(171, 26)
        Me.Backup_MenuItem_lay2.Text = "Back up"
        Me.Restore_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.Restore_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Restore_MenuItem_lay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.Restore_MenuItem_lay2.Name = "Restore_MenuItem_lay2"
        Me.Restore_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Restore_MenuItem_lay2.ShowShortcutKeys = False
        Me.Restore_MenuItem_lay2.Size = New System.Drawing.Size(171, 26)
        Me.Restore_MenuItem_lay2.Text = "Restore"
        Me.OriginalGamut_MenuItem_lay2.BackColor = System.Drawing.SystemColors.Control
        Me.OriginalGamut_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OriginalGamut_MenuItem_lay2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.OriginalGamut_MenuItem_lay2.Name = "OriginalGamut_MenuItem_lay2"
        Me.OriginalGamut_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.OriginalGamut_MenuItem_lay2.ShowShortcutKeys = False
        Me.OriginalGamut_MenuItem_lay2.Size = New System.Drawing.Size(171, 26)
        Me.OriginalGamut_MenuItem_lay2.Text = "Original Gamut"
        Me.Setting_MenuItem_lay1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Connection_MenuItem_lay2, Me.ColorMeter_MenuItem_lay2, Me.CenterPattern_MenuItem_lay2, Me.Language_MenuItem_lay2})
        Me.Setting_MenuItem_lay1.Font = New System.Drawing.Font("Gill Sans MT", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Setting_MenuItem_lay1.ForeColor = System.Drawing.Color.White
        Me.Setting_MenuItem_lay1.Name = "Setting_MenuItem_lay1"
        Me.Setting_MenuItem_lay1.Padding = New System.Windows.Forms.Padding(17, 0, 0, 0)
        Me.Setting_MenuItem_lay1.ShowShortcutKeys = False
        Me.Setting_MenuItem_lay1.Size = New System.Drawing.Size(103, 32)
        Me.Setting_MenuItem_lay1.Text = "Settings"
    End Sub

#End Region

End Class
