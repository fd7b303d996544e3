Partial Class Venus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venus))
        Me.Connection_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Connection_MenuItem_lay2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CntSet_MenuItem_lay3})
        Me.Connection_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Connection_MenuItem_lay2.Name = "Connection_MenuItem_lay2"
        Me.Connection_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Connection_MenuItem_lay2.ShowShortcutKeys = False
        Me.Connection_MenuItem_lay2.Size = New System.Drawing.Size(167, 26)
        Me.Connection_MenuItem_lay2.Text = "Connection"
        '
        'CntSet_MenuItem_lay3
        '
        Me.CntSet_MenuItem_lay3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CntSet_MenuItem_lay3.Name = "CntSet_MenuItem_lay3"
        Me.CntSet_MenuItem_lay3.Padding = New System.Windows.Forms.Padding(0)
        Me.CntSet_MenuItem_lay3.ShowShortcutKeys = False
        Me.CntSet_MenuItem_lay3.Size = New System.Drawing.Size(194, 26)
        Me.CntSet_MenuItem_lay3.Text = "Connect To RS232"
        '
        'ColorMeter_MenuItem_lay2
        '
        Me.ColorMeter_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ColorMeter_MenuItem_lay2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenI1D3_MenuItem_lay3})
        Me.ColorMeter_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColorMeter_MenuItem_lay2.Name = "ColorMeter_MenuItem_lay2"
        Me.ColorMeter_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.ColorMeter_MenuItem_lay2.ShowShortcutKeys = False
        Me.ColorMeter_MenuItem_lay2.Size = New System.Drawing.Size(167, 26)
        Me.ColorMeter_MenuItem_lay2.Text = "Color meter"
        '
        'OpenI1D3_MenuItem_lay3
        '
        Me.OpenI1D3_MenuItem_lay3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.OpenI1D3_MenuItem_lay3.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenI1D3_MenuItem_lay3.Name = "OpenI1D3_MenuItem_lay3"
        Me.OpenI1D3_MenuItem_lay3.Padding = New System.Windows.Forms.Padding(0)
        Me.OpenI1D3_MenuItem_lay3.ShowShortcutKeys = False
        Me.OpenI1D3_MenuItem_lay3.Size = New System.Drawing.Size(143, 26)
        Me.OpenI1D3_MenuItem_lay3.Text = "Open i1D3"
        '
        'CenterPattern_MenuItem_lay2
        '
        Me.CenterPattern_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CenterPattern_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CenterPattern_MenuItem_lay2.Name = "CenterPattern_MenuItem_lay2"
        Me.CenterPattern_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.CenterPattern_MenuItem_lay2.ShowShortcutKeys = False
        Me.CenterPattern_MenuItem_lay2.Size = New System.Drawing.Size(167, 26)
        Me.CenterPattern_MenuItem_lay2.Text = "Center pattern"
        '
        'Language_MenuItem_lay2
        '
        Me.Language_MenuItem_lay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Language_MenuItem_lay2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.English_MenuItem_lay3, Me.TraditionalChinese_MenuItem_lay3, Me.SimplifiedChinese_MenuItem_lay3})
        Me.Language_MenuItem_lay2.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Language_MenuItem_lay2.Name = "Language_MenuItem_lay2"
        Me.Language_MenuItem_lay2.Padding = New System.Windows.Forms.Padding(0)
        Me.Language_MenuItem_lay2.ShowShortcutKeys = False
        Me.Language_MenuItem_lay2.Size = New System.Drawing.Size(167, 26)
        Me.Language_MenuItem_lay2.Text = "Language"
        '
        'English_MenuItem_lay3
        '
        Me.English_MenuItem_lay3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.English_MenuItem_lay3.Checked = True
        Me.English_MenuItem_lay3.CheckOnClick = True
        Me.English_MenuItem_lay3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.English_MenuItem_lay3.Name = "English_MenuItem_lay3"
        Me.English_MenuItem_lay3.Padding = New System.Windows.Forms.Padding(0)
        Me.English_MenuItem_lay3.ShowShortcutKeys = False
        Me.English_MenuItem_lay3.Size = New System.Drawing.Size(199, 26)
        Me.English_MenuItem_lay3.Text = "English"
        '
        'TraditionalChinese_MenuItem_lay3
        '
        Me.TraditionalChinese_MenuItem_lay3.Checked = True
        Me.TraditionalChinese_MenuItem_lay3.CheckOnClick = True
        Me.TraditionalChinese_MenuItem_lay3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TraditionalChinese_MenuItem_lay3.Name = "TraditionalChinese_MenuItem_lay3"
        Me.TraditionalChinese_MenuItem_lay3.Padding = New System.Windows.Forms.Padding(0)
        Me.TraditionalChinese_MenuItem_lay3.ShowShortcutKeys = False
        Me.TraditionalChinese_MenuItem_lay3.Size = New System.Drawing.Size(199, 26)
        Me.TraditionalChinese_MenuItem_lay3.Text = "Traditional Chinese"
        '
        'SimplifiedChinese_MenuItem_lay3
        '
        Me.SimplifiedChinese_MenuItem_lay3.Checked = True
        Me.SimplifiedChinese_MenuItem_lay3.CheckOnClick = True
        Me.SimplifiedChinese_MenuItem_lay3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SimplifiedChinese_MenuItem_lay3.Name = "SimplifiedChinese_MenuItem_lay3"
        Me.SimplifiedChinese_MenuItem_lay3.Padding = New System.Windows.Forms.Padding(0)
        Me.SimplifiedChinese_MenuItem_lay3.ShowShortcutKeys = False
        Me.SimplifiedChinese_MenuItem_lay3.Size = New System.Drawing.Size(199, 26)
        Me.SimplifiedChinese_MenuItem_lay3.Text = "Simplified Chinese"
        '
        'About_MenuItem_lay1
        '
        Me.About_MenuItem_lay1.Font = New System.Drawing.Font("Gill Sans MT", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.About_MenuItem_lay1.ForeColor = System.Drawing.Color.White
        Me.About_MenuItem_lay1.Name = "About_MenuItem_lay1"
        Me.About_MenuItem_lay1.Padding = New System.Windows.Forms.Padding(17, 0, 0, 0)
        Me.About_MenuItem_lay1.ShowShortcutKeys = False
        Me.About_MenuItem_lay1.Size = New System.Drawing.Size(91, 32)
        Me.About_MenuItem_lay1.Text = "About"
        '
        'PictureBox_Status_DivLine2
        '
        Me.PictureBox_Status_DivLine2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Status_DivLine2.BackgroundImage = My.Resources.Resources.status_div_line
        Me.PictureBox_Status_DivLine2.Location = New System.Drawing.Point(9, 250)
        Me.PictureBox_Status_DivLine2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_DivLine2.Name = "PictureBox_Status_DivLine2"
        Me.PictureBox_Status_DivLine2.Size = New System.Drawing.Size(209, 2)
        Me.PictureBox_Status_DivLine2.TabIndex = 9
        Me.PictureBox_Status_DivLine2.TabStop = False
        '
        'PictureBox_Status_DivLine1
        '
        Me.PictureBox_Status_DivLine1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Status_DivLine1.BackgroundImage = My.Resources.Resources.status_div_line
        Me.PictureBox_Status_DivLine1.Location = New System.Drawing.Point(9, 170)
        Me.PictureBox_Status_DivLine1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_DivLine1.Name = "PictureBox_Status_DivLine1"
        Me.PictureBox_Status_DivLine1.Size = New System.Drawing.Size(209, 2)
        Me.PictureBox_Status_DivLine1.TabIndex = 8
        Me.PictureBox_Status_DivLine1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Currnet_TableLayoutPanel
        '
        Me.Currnet_TableLayoutPanel.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.Currnet_TableLayoutPanel.ColumnCount = 12
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 105.0!))
        Me.Currnet_TableLayoutPanel.Location = New System.Drawing.Point(0, 0)
        Me.Currnet_TableLayoutPanel.Name = "Currnet_TableLayoutPanel"
        Me.Currnet_TableLayoutPanel.RowCount = 1
        Me.Currnet_TableLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.Currnet_TableLayoutPanel.Size = New System.Drawing.Size(200, 100)
        Me.Currnet_TableLayoutPanel.TabIndex = 0
        '
        'PictureBox_Icon
        '
        Me.PictureBox_Icon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Icon.BackgroundImage = My.Resources.Resources.menu_bar_left
        Me.PictureBox_Icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox_Icon.ErrorImage = Nothing
        Me.PictureBox_Icon.Image = My.Resources.Resources.Icon
        Me.PictureBox_Icon.Location = New System.Drawing.Point(0, 8)
        Me.PictureBox_Icon.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Icon.Name = "PictureBox_Icon"
        Me.PictureBox_Icon.Padding = New System.Windows.Forms.Padding(13, 0, 0, 0)
        Me.PictureBox_Icon.Size = New System.Drawing.Size(53, 32)
        Me.PictureBox_Icon.TabIndex = 11
        Me.PictureBox_Icon.TabStop = False
        '
        'PictureBox_MenuStrip_Top
        '
        Me.PictureBox_MenuStrip_Top.BackgroundImage = My.Resources.Resources.menu_bar_top
        Me.PictureBox_MenuStrip_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox_MenuStrip_Top.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_MenuStrip_Top.Name = "PictureBox_MenuStrip_Top"
        Me.PictureBox_MenuStrip_Top.Size = New System.Drawing.Size(1074, 8)
        Me.PictureBox_MenuStrip_Top.TabIndex = 12
        Me.PictureBox_MenuStrip_Top.TabStop = False
        '
        'PictureBox_MenuStrip_Bottom
        '
        Me.PictureBox_MenuStrip_Bottom.BackgroundImage = My.Resources.Resources.menu_bar_bottom
        Me.PictureBox_MenuStrip_Bottom.Location = New System.Drawing.Point(0, 40)
        Me.PictureBox_MenuStrip_Bottom.Name = "PictureBox_MenuStrip_Bottom"
        Me.PictureBox_MenuStrip_Bottom.Size = New System.Drawing.Size(1078, 9)
        Me.PictureBox_MenuStrip_Bottom.TabIndex = 13
        Me.PictureBox_MenuStrip_Bottom.TabStop = False
        '
        'Panel_Status
        '
        Me.Panel_Status.Controls.Add(Me.Label_Status_Title)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_DivLine0)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_DivLine2)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_DivLine1)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_DivLine3)
        Me.Panel_Status.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_Middle)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_Bottom)
        Me.Panel_Status.Controls.Add(Me.PictureBox_Status_Top)
        Me.Panel_Status.Location = New System.Drawing.Point(838, 70)
        Me.Panel_Status.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel_Status.Name = "Panel_Status"
        Me.Panel_Status.Size = New System.Drawing.Size(227, 455)
        Me.Panel_Status.TabIndex = 14
        '
        'Label_Status_Title
        '
        Me.Label_Status_Title.BackColor = System.Drawing.Color.Transparent
        Me.Label_Status_Title.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Status_Title.ForeColor = System.Drawing.Color.White
        Me.Label_Status_Title.Location = New System.Drawing.Point(10, 5)
        Me.Label_Status_Title.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_Status_Title.Name = "Label_Status_Title"
        Me.Label_Status_Title.Size = New System.Drawing.Size(207, 21)
        Me.Label_Status_Title.TabIndex = 11
        Me.Label_Status_Title.Text = "Status"
        Me.Label_Status_Title.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Status_DivLine0
        '
        Me.PictureBox_Status_DivLine0.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Status_DivLine0.BackgroundImage = My.Resources.Resources.status_div_line
        Me.PictureBox_Status_DivLine0.Location = New System.Drawing.Point(9, 70)
        Me.PictureBox_Status_DivLine0.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_DivLine0.Name = "PictureBox_Status_DivLine0"
        Me.PictureBox_Status_DivLine0.Size = New System.Drawing.Size(209, 2)
        Me.PictureBox_Status_DivLine0.TabIndex = 15
        Me.PictureBox_Status_DivLine0.TabStop = False
        '
        'PictureBox_Status_Middle
        '
        Me.PictureBox_Status_Middle.BackgroundImage = My.Resources.Resources.status_bg_middle
        Me.PictureBox_Status_Middle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Status_Middle.Location = New System.Drawing.Point(0, 35)
        Me.PictureBox_Status_Middle.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_Middle.Name = "PictureBox_Status_Middle"
        Me.PictureBox_Status_Middle.Size = New System.Drawing.Size(227, 410)
        Me.PictureBox_Status_Middle.TabIndex = 2
        Me.PictureBox_Status_Middle.TabStop = False
        '
        'PictureBox_Status_Bottom
        '
        Me.PictureBox_Status_Bottom.BackgroundImage = My.Resources.Resources.status_bg_bottom
        Me.PictureBox_Status_Bottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PictureBox_Status_Bottom.Location = New System.Drawing.Point(0, 445)
        Me.PictureBox_Status_Bottom.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_Bottom.Name = "PictureBox_Status_Bottom"
        Me.PictureBox_Status_Bottom.Size = New System.Drawing.Size(227, 10)
        Me.PictureBox_Status_Bottom.TabIndex = 1
        Me.PictureBox_Status_Bottom.TabStop = False
        '
        'PictureBox_Status_Top
        '
        Me.PictureBox_Status_Top.BackgroundImage = My.Resources.Resources.status_bg_top
        Me.PictureBox_Status_Top.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox_Status_Top.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Status_Top.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_Top.Name = "PictureBox_Status_Top"
        Me.PictureBox_Status_Top.Size = New System.Drawing.Size(227, 35)
        Me.PictureBox_Status_Top.TabIndex = 0
        Me.PictureBox_Status_Top.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(28, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(574, 2)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(200, 100)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(131, 269)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(366, 100)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Level"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TextBox7.Location = New System.Drawing.Point(91, 43)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(101, 22)
        Me.TextBox7.TabIndex = 3
        Me.TextBox7.Text = "255"
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = My.Resources.Resources.button_light_purple_bg_normal
        Me.Label1.Location = New System.Drawing.Point(215, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 31)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Set"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 18)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Min :     0"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(32, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Max : 255"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Gill Sans MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(23, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 27)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Test Pattern"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(200, 100)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Location = New System.Drawing.Point(5, 5)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 90)
        Me.PictureBox2.TabIndex = 10
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Red
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Location = New System.Drawing.Point(45, 5)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 102)
        Me.PictureBox3.TabIndex = 11
        Me.PictureBox3.TabStop = False
        '
        'Venus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1074, 612)
        Me.Controls.Add(Me.Panel_Status)
        Me.Controls.Add(Me.PictureBox_MenuStrip_Top)
        Me.Controls.Add(Me.PictureBox_Icon)
        Me.Controls.Add(Me.Main_MenuStrip)
        Me.Controls.Add(Me.Version_PictureBox)
        Me.Controls.Add(Me.Main_Panel)
        Me.Controls.Add(Me.PictureBox_MenuStrip_Bottom)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Venus"
        Me.Text = "Color Management"
        Me.TabPage_TVWall.ResumeLayout(False)
        Me.Main_TabControl.ResumeLayout(False)
        Me.TabPage_Adv_Colorimeter.ResumeLayout(False)
        Me.Panel_Colorimeter.ResumeLayout(False)
        Me.Panel_Colorimeter.PerformLayout()
        Me.GroupBox_CurrentMeasure.ResumeLayout(False)
        Me.GroupBox_CurrentMeasure.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.GroupBox_LastMeasure.ResumeLayout(False)
        Me.GroupBox_LastMeasure.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        CType(Me.PictureBox_CM_Title_DivLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Adv_TestPattern.ResumeLayout(False)
        Me.Panel_TestPattern.ResumeLayout(False)
        Me.Panel_TestPattern.PerformLayout()
        Me.TP_CT_GroupBox.ResumeLayout(False)
        Me.TP_CT_GroupBox.PerformLayout()
        Me.GroupBox_TP_Level.ResumeLayout(False)
        Me.GroupBox_TP_Level.PerformLayout()
        CType(Me.PictureBox_TP_Title_DivLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        CType(Me.TP_White_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TP_Red_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TP_Green_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TP_Blue_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TP_None_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Adv_ManualAdjust.ResumeLayout(False)
        Me.Panel_ManualAdjust.ResumeLayout(False)
        Me.Panel_ManualAdjust.PerformLayout()
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        CType(Me.MA_CIE1931_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_MA_Adjust.ResumeLayout(False)
        Me.GroupBox_MA_Adjust.PerformLayout()
        CType(Me.PictureBox_MA_Title_DivLine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel9.ResumeLayout(False)
        CType(Me.MA_Others_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.MA_Red_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MA_Blue_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MA_Green_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox_Status_DivLine3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.FlowLayoutPanel7.ResumeLayout(False)
        Me.FlowLayoutPanel7.PerformLayout()
        Me.FlowLayoutPanel8.ResumeLayout(False)
        Me.FlowLayoutPanel8.PerformLayout()
        Me.FlowLayoutPanel9.ResumeLayout(False)
        Me.FlowLayoutPanel9.PerformLayout()
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.FlowLayoutPanel10.PerformLayout()
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.FlowLayoutPanel11.PerformLayout()
        Me.FlowLayoutPanel12.ResumeLayout(False)
        Me.FlowLayoutPanel12.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Main_Panel.ResumeLayout(False)
        Me.Panel_Tab_Advance.ResumeLayout(False)
        Me.Panel_Tab_TVWall.ResumeLayout(False)
        CType(Me.PictureBox_Tab_CoverPage_TopRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Advance_Buttons.ResumeLayout(False)
        Me.Panel_TVWall_Buttons.ResumeLayout(False)
        CType(Me.PictureBox_Tab_CoverPage_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Tab_CoverPage_BottomLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Tab_CoverPage_BottomRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Tab_CoverPage_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Tab_CoverPage_TopLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_TabBG_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_TabBG_Middle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_TabBG_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Version_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Main_MenuStrip.ResumeLayout(False)
        Me.Main_MenuStrip.PerformLayout()
        CType(Me.PictureBox_Status_DivLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Status_DivLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_MenuStrip_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_MenuStrip_Bottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Status.ResumeLayout(False)
        CType(Me.PictureBox_Status_DivLine0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Status_Middle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Status_Bottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Status_Top, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
