Partial Class Venus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Venus))
        '
        'MA_Y_Lab
        '
        Me.MA_Y_Lab.Name = "MA_Y_Lab"
        Me.MA_Y_Lab.Size = New System.Drawing.Size(78, 21)
        Me.MA_Y_Lab.TabIndex = 16
        Me.MA_Y_Lab.Text = "Y"
        Me.MA_Y_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_X_Lab
        '
        Me.MA_X_Lab.AutoSize = True
        Me.MA_X_Lab.BackColor = System.Drawing.Color.Silver
        Me.MA_X_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_X_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_X_Lab.Location = New System.Drawing.Point(1, 45)
        Me.MA_X_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_X_Lab.Name = "MA_X_Lab"
        Me.MA_X_Lab.Size = New System.Drawing.Size(78, 21)
        Me.MA_X_Lab.TabIndex = 15
        Me.MA_X_Lab.Text = "X"
        Me.MA_X_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_L_Lab
        '
        Me.MA_L_Lab.AutoSize = True
        Me.MA_L_Lab.BackColor = System.Drawing.Color.Silver
        Me.MA_L_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_L_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_L_Lab.Location = New System.Drawing.Point(159, 1)
        Me.MA_L_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_L_Lab.Name = "MA_L_Lab"
        Me.MA_L_Lab.Size = New System.Drawing.Size(80, 21)
        Me.MA_L_Lab.TabIndex = 14
        Me.MA_L_Lab.Text = "L"
        Me.MA_L_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(80, 1)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 21)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "y"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_sx_Lab
        '
        Me.MA_sx_Lab.AutoSize = True
        Me.MA_sx_Lab.BackColor = System.Drawing.Color.Silver
        Me.MA_sx_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_sx_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_sx_Lab.Location = New System.Drawing.Point(1, 1)
        Me.MA_sx_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_sx_Lab.Name = "MA_sx_Lab"
        Me.MA_sx_Lab.Size = New System.Drawing.Size(78, 21)
        Me.MA_sx_Lab.TabIndex = 12
        Me.MA_sx_Lab.Text = "x"
        Me.MA_sx_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_Z_v_Lab
        '
        Me.MA_Z_v_Lab.AutoSize = True
        Me.MA_Z_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Z_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Z_v_Lab.Location = New System.Drawing.Point(159, 67)
        Me.MA_Z_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Z_v_Lab.Name = "MA_Z_v_Lab"
        Me.MA_Z_v_Lab.Size = New System.Drawing.Size(80, 22)
        Me.MA_Z_v_Lab.TabIndex = 11
        Me.MA_Z_v_Lab.Text = "0.0000"
        Me.MA_Z_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_Y_v_Lab
        '
        Me.MA_Y_v_Lab.AutoSize = True
        Me.MA_Y_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Y_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Y_v_Lab.Location = New System.Drawing.Point(80, 67)
        Me.MA_Y_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Y_v_Lab.Name = "MA_Y_v_Lab"
        Me.MA_Y_v_Lab.Size = New System.Drawing.Size(78, 22)
        Me.MA_Y_v_Lab.TabIndex = 10
        Me.MA_Y_v_Lab.Text = "0.0000"
        Me.MA_Y_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_X_v_Lab
        '
        Me.MA_X_v_Lab.AutoSize = True
        Me.MA_X_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_X_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_X_v_Lab.Location = New System.Drawing.Point(1, 67)
        Me.MA_X_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_X_v_Lab.Name = "MA_X_v_Lab"
        Me.MA_X_v_Lab.Size = New System.Drawing.Size(78, 22)
        Me.MA_X_v_Lab.TabIndex = 9
        Me.MA_X_v_Lab.Text = "0.0000"
        Me.MA_X_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_L_v_Lab
        '
        Me.MA_L_v_Lab.AutoSize = True
        Me.MA_L_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_L_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_L_v_Lab.Location = New System.Drawing.Point(159, 23)
        Me.MA_L_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_L_v_Lab.Name = "MA_L_v_Lab"
        Me.MA_L_v_Lab.Size = New System.Drawing.Size(80, 21)
        Me.MA_L_v_Lab.TabIndex = 8
        Me.MA_L_v_Lab.Text = "0.0000"
        Me.MA_L_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_sy_v_Lab
        '
        Me.MA_sy_v_Lab.AutoSize = True
        Me.MA_sy_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_sy_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_sy_v_Lab.Location = New System.Drawing.Point(80, 23)
        Me.MA_sy_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_sy_v_Lab.Name = "MA_sy_v_Lab"
        Me.MA_sy_v_Lab.Size = New System.Drawing.Size(78, 21)
        Me.MA_sy_v_Lab.TabIndex = 7
        Me.MA_sy_v_Lab.Text = "0.0000"
        Me.MA_sy_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_sx_v_Lab
        '
        Me.MA_sx_v_Lab.AutoSize = True
        Me.MA_sx_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_sx_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_sx_v_Lab.Location = New System.Drawing.Point(1, 23)
        Me.MA_sx_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_sx_v_Lab.Name = "MA_sx_v_Lab"
        Me.MA_sx_v_Lab.Size = New System.Drawing.Size(78, 21)
        Me.MA_sx_v_Lab.TabIndex = 6
        Me.MA_sx_v_Lab.Text = "0.0000"
        Me.MA_sx_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_CIE1931_PictureBox
        '
        Me.MA_CIE1931_PictureBox.Image = My.Resources.Resources.CIE1931_BG241_SIZE256
        Me.MA_CIE1931_PictureBox.Location = New System.Drawing.Point(11, 63)
        Me.MA_CIE1931_PictureBox.Name = "MA_CIE1931_PictureBox"
        Me.MA_CIE1931_PictureBox.Size = New System.Drawing.Size(240, 221)
        Me.MA_CIE1931_PictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.MA_CIE1931_PictureBox.TabIndex = 28
        Me.MA_CIE1931_PictureBox.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(260, 283)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(360, 1)
        Me.PictureBox7.TabIndex = 27
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Navy
        Me.PictureBox6.Location = New System.Drawing.Point(260, 237)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(360, 1)
        Me.PictureBox6.TabIndex = 26
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(260, 191)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(360, 1)
        Me.PictureBox5.TabIndex = 25
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox4.Location = New System.Drawing.Point(260, 146)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(360, 1)
        Me.PictureBox4.TabIndex = 24
        Me.PictureBox4.TabStop = False
        '
        'MA_ID_v_Lab
        '
        Me.MA_ID_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MA_ID_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ID_v_Lab.Location = New System.Drawing.Point(504, 24)
        Me.MA_ID_v_Lab.Name = "MA_ID_v_Lab"
        Me.MA_ID_v_Lab.Size = New System.Drawing.Size(56, 21)
        Me.MA_ID_v_Lab.TabIndex = 23
        Me.MA_ID_v_Lab.Text = "1"
        Me.MA_ID_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_ID_Lab
        '
        Me.MA_ID_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MA_ID_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ID_Lab.Location = New System.Drawing.Point(418, 24)
        Me.MA_ID_Lab.Name = "MA_ID_Lab"
        Me.MA_ID_Lab.Size = New System.Drawing.Size(99, 21)
        Me.MA_ID_Lab.TabIndex = 22
        Me.MA_ID_Lab.Text = "Monitor ID : "
        Me.MA_ID_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_MA_Adjust
        '
        Me.GroupBox_MA_Adjust.Controls.Add(Me.Label_fakeButton_MA_SetDefault)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.MA_ValueMin_Lab)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.MA_ValueMax_Lab)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.MA_ValueMax_v_Lab)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.MA_ValueMin_v_Lab)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.MA_Value_TextBox)
        Me.GroupBox_MA_Adjust.Controls.Add(Me.Label_fakeButton_MA_Set)
        Me.GroupBox_MA_Adjust.Location = New System.Drawing.Point(257, 302)
        Me.GroupBox_MA_Adjust.Name = "GroupBox_MA_Adjust"
        Me.GroupBox_MA_Adjust.Size = New System.Drawing.Size(366, 100)
        Me.GroupBox_MA_Adjust.TabIndex = 21
        Me.GroupBox_MA_Adjust.TabStop = False
        Me.GroupBox_MA_Adjust.Text = "Adjust"
        '
        'Label_fakeButton_MA_SetDefault
        '
        Me.Label_fakeButton_MA_SetDefault.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_MA_SetDefault.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_MA_SetDefault.Image = My.Resources.Resources.button_light_purple_bg_normal
        Me.Label_fakeButton_MA_SetDefault.Location = New System.Drawing.Point(241, 40)
        Me.Label_fakeButton_MA_SetDefault.Name = "Label_fakeButton_MA_SetDefault"
        Me.Label_fakeButton_MA_SetDefault.Size = New System.Drawing.Size(101, 31)
        Me.Label_fakeButton_MA_SetDefault.TabIndex = 23
        Me.Label_fakeButton_MA_SetDefault.Text = "Set default"
        Me.Label_fakeButton_MA_SetDefault.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_MA_SetDefault.UseCompatibleTextRendering = True
        '
        'MA_ValueMin_Lab
        '
        Me.MA_ValueMin_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MA_ValueMin_Lab.BackColor = System.Drawing.Color.Transparent
        Me.MA_ValueMin_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ValueMin_Lab.Location = New System.Drawing.Point(2, 20)
        Me.MA_ValueMin_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_ValueMin_Lab.Name = "MA_ValueMin_Lab"
        Me.MA_ValueMin_Lab.Size = New System.Drawing.Size(49, 22)
        Me.MA_ValueMin_Lab.TabIndex = 6
        Me.MA_ValueMin_Lab.Text = "Min :"
        Me.MA_ValueMin_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'MA_ValueMax_Lab
        '
        Me.MA_ValueMax_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MA_ValueMax_Lab.BackColor = System.Drawing.Color.Transparent
        Me.MA_ValueMax_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ValueMax_Lab.Location = New System.Drawing.Point(2, 73)
        Me.MA_ValueMax_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_ValueMax_Lab.Name = "MA_ValueMax_Lab"
        Me.MA_ValueMax_Lab.Size = New System.Drawing.Size(49, 22)
        Me.MA_ValueMax_Lab.TabIndex = 5
        Me.MA_ValueMax_Lab.Text = "Max :"
        Me.MA_ValueMax_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'MA_ValueMax_v_Lab
        '
        Me.MA_ValueMax_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MA_ValueMax_v_Lab.BackColor = System.Drawing.Color.Transparent
        Me.MA_ValueMax_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ValueMax_v_Lab.Location = New System.Drawing.Point(44, 77)
        Me.MA_ValueMax_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_ValueMax_v_Lab.Name = "MA_ValueMax_v_Lab"
        Me.MA_ValueMax_v_Lab.Size = New System.Drawing.Size(29, 16)
        Me.MA_ValueMax_v_Lab.TabIndex = 22
        Me.MA_ValueMax_v_Lab.Text = "255"
        Me.MA_ValueMax_v_Lab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MA_ValueMin_v_Lab
        '
        Me.MA_ValueMin_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MA_ValueMin_v_Lab.BackColor = System.Drawing.Color.Transparent
        Me.MA_ValueMin_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_ValueMin_v_Lab.Location = New System.Drawing.Point(44, 24)
        Me.MA_ValueMin_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_ValueMin_v_Lab.Name = "MA_ValueMin_v_Lab"
        Me.MA_ValueMin_v_Lab.Size = New System.Drawing.Size(29, 16)
        Me.MA_ValueMin_v_Lab.TabIndex = 21
        Me.MA_ValueMin_v_Lab.Text = " 0"
        Me.MA_ValueMin_v_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'MA_Value_TextBox
        '
        Me.MA_Value_TextBox.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MA_Value_TextBox.Location = New System.Drawing.Point(20, 46)
        Me.MA_Value_TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Value_TextBox.Name = "MA_Value_TextBox"
        Me.MA_Value_TextBox.Size = New System.Drawing.Size(70, 25)
        Me.MA_Value_TextBox.TabIndex = 4
        Me.MA_Value_TextBox.Text = "0"
        Me.MA_Value_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_fakeButton_MA_Set
        '
        Me.Label_fakeButton_MA_Set.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_MA_Set.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_MA_Set.Image = My.Resources.Resources.button_light_purple_bg_normal
        Me.Label_fakeButton_MA_Set.Location = New System.Drawing.Point(117, 40)
        Me.Label_fakeButton_MA_Set.Name = "Label_fakeButton_MA_Set"
        Me.Label_fakeButton_MA_Set.Size = New System.Drawing.Size(101, 31)
        Me.Label_fakeButton_MA_Set.TabIndex = 20
        Me.Label_fakeButton_MA_Set.Text = "Set"
        Me.Label_fakeButton_MA_Set.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_MA_Set.UseCompatibleTextRendering = True
        '
        'PictureBox_MA_Title_DivLine
        '
        Me.PictureBox_MA_Title_DivLine.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_MA_Title_DivLine.BackgroundImage = My.Resources.Resources.tab_title_div_line
        Me.PictureBox_MA_Title_DivLine.Location = New System.Drawing.Point(25, 55)
        Me.PictureBox_MA_Title_DivLine.Name = "PictureBox_MA_Title_DivLine"
        Me.PictureBox_MA_Title_DivLine.Size = New System.Drawing.Size(574, 2)
        Me.PictureBox_MA_Title_DivLine.TabIndex = 19
        Me.PictureBox_MA_Title_DivLine.TabStop = False
        '
        'Label_MA_Title
        '
        Me.Label_MA_Title.AutoSize = True
        Me.Label_MA_Title.Font = New System.Drawing.Font("Gill Sans MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MA_Title.Location = New System.Drawing.Point(20, 20)
        Me.Label_MA_Title.Name = "Label_MA_Title"
        Me.Label_MA_Title.Size = New System.Drawing.Size(139, 27)
        Me.Label_MA_Title.TabIndex = 18
        Me.Label_MA_Title.Text = "Manual Adjust"
        '
        'MA_CurrentValue_Lab
        '
        Me.MA_CurrentValue_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MA_CurrentValue_Lab.AutoSize = True
        Me.MA_CurrentValue_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_CurrentValue_Lab.Location = New System.Drawing.Point(440, 79)
        Me.MA_CurrentValue_Lab.Name = "MA_CurrentValue_Lab"
        Me.MA_CurrentValue_Lab.Size = New System.Drawing.Size(99, 21)
        Me.MA_CurrentValue_Lab.TabIndex = 1
        Me.MA_CurrentValue_Lab.Text = "Current value:"
        Me.MA_CurrentValue_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Others_PictureBox, 0, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.TableLayoutPanel5, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Green_Lab, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Red_PictureBox, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Blue_PictureBox, 0, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Green_PictureBox, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.TableLayoutPanel10, 2, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Red_Lab, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Blue_Lab, 1, 2)
        Me.TableLayoutPanel9.Controls.Add(Me.TableLayoutPanel4, 2, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.MA_Others_Lab, 1, 3)
        Me.TableLayoutPanel9.Controls.Add(Me.TableLayoutPanel7, 2, 2)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(257, 100)
        Me.TableLayoutPanel9.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 4
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(366, 184)
        Me.TableLayoutPanel9.TabIndex = 16
        '
        'MA_Others_PictureBox
        '
        Me.MA_Others_PictureBox.BackColor = System.Drawing.Color.Gray
        Me.MA_Others_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Others_PictureBox.Location = New System.Drawing.Point(3, 141)
        Me.MA_Others_PictureBox.Name = "MA_Others_PictureBox"
        Me.MA_Others_PictureBox.Size = New System.Drawing.Size(94, 40)
        Me.MA_Others_PictureBox.TabIndex = 29
        Me.MA_Others_PictureBox.TabStop = False
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.GG_Value_Lab, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.GO_Value_Lab, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.MA_Green_Gain_Lab, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.MA_GGain_RaBtn, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.MA_Green_Offset_Lab, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.MA_GOffset_RaBtn, 0, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(180, 49)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(180, 40)
        Me.TableLayoutPanel5.TabIndex = 26
        '
        'GG_Value_Lab
        '
        Me.GG_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GG_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GG_Value_Lab.Location = New System.Drawing.Point(123, 0)
        Me.GG_Value_Lab.Name = "GG_Value_Lab"
        Me.GG_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.GG_Value_Lab.TabIndex = 7
        Me.GG_Value_Lab.Text = "128"
        Me.GG_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GO_Value_Lab
        '
        Me.GO_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GO_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GO_Value_Lab.Location = New System.Drawing.Point(123, 20)
        Me.GO_Value_Lab.Name = "GO_Value_Lab"
        Me.GO_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.GO_Value_Lab.TabIndex = 10
        Me.GO_Value_Lab.Text = "128"
        Me.GO_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Green_Gain_Lab
        '
        Me.MA_Green_Gain_Lab.AutoSize = True
        Me.MA_Green_Gain_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Green_Gain_Lab.Location = New System.Drawing.Point(20, 0)
        Me.MA_Green_Gain_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Green_Gain_Lab.Name = "MA_Green_Gain_Lab"
        Me.MA_Green_Gain_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Green_Gain_Lab.TabIndex = 26
        Me.MA_Green_Gain_Lab.Text = "Gain"
        Me.MA_Green_Gain_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_GGain_RaBtn
        '
        Me.MA_GGain_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_GGain_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_GGain_RaBtn.Location = New System.Drawing.Point(0, 0)
        Me.MA_GGain_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_GGain_RaBtn.Name = "MA_GGain_RaBtn"
        Me.MA_GGain_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_GGain_RaBtn.TabIndex = 22
        Me.MA_GGain_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_GGain_RaBtn.UseVisualStyleBackColor = True
        '
        'MA_Green_Offset_Lab
        '
        Me.MA_Green_Offset_Lab.AutoSize = True
        Me.MA_Green_Offset_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Green_Offset_Lab.Location = New System.Drawing.Point(20, 20)
        Me.MA_Green_Offset_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Green_Offset_Lab.Name = "MA_Green_Offset_Lab"
        Me.MA_Green_Offset_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Green_Offset_Lab.TabIndex = 27
        Me.MA_Green_Offset_Lab.Text = "Offset"
        Me.MA_Green_Offset_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_GOffset_RaBtn
        '
        Me.MA_GOffset_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_GOffset_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_GOffset_RaBtn.Location = New System.Drawing.Point(0, 20)
        Me.MA_GOffset_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_GOffset_RaBtn.Name = "MA_GOffset_RaBtn"
        Me.MA_GOffset_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_GOffset_RaBtn.TabIndex = 25
        Me.MA_GOffset_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_GOffset_RaBtn.UseVisualStyleBackColor = True
        '
        'MA_Green_Lab
        '
        Me.MA_Green_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Green_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Green_Lab.Location = New System.Drawing.Point(100, 46)
        Me.MA_Green_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Green_Lab.Name = "MA_Green_Lab"
        Me.MA_Green_Lab.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.MA_Green_Lab.Size = New System.Drawing.Size(80, 46)
        Me.MA_Green_Lab.TabIndex = 2
        Me.MA_Green_Lab.Text = "Green"
        Me.MA_Green_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Red_PictureBox
        '
        Me.MA_Red_PictureBox.BackColor = System.Drawing.Color.Red
        Me.MA_Red_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Red_PictureBox.Location = New System.Drawing.Point(3, 3)
        Me.MA_Red_PictureBox.Name = "MA_Red_PictureBox"
        Me.MA_Red_PictureBox.Size = New System.Drawing.Size(94, 40)
        Me.MA_Red_PictureBox.TabIndex = 0
        Me.MA_Red_PictureBox.TabStop = False
        '
        'MA_Blue_PictureBox
        '
        Me.MA_Blue_PictureBox.BackColor = System.Drawing.Color.Blue
        Me.MA_Blue_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Blue_PictureBox.Location = New System.Drawing.Point(3, 95)
        Me.MA_Blue_PictureBox.Name = "MA_Blue_PictureBox"
        Me.MA_Blue_PictureBox.Size = New System.Drawing.Size(94, 40)
        Me.MA_Blue_PictureBox.TabIndex = 2
        Me.MA_Blue_PictureBox.TabStop = False
        '
        'MA_Green_PictureBox
        '
        Me.MA_Green_PictureBox.BackColor = System.Drawing.Color.Green
        Me.MA_Green_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Green_PictureBox.Location = New System.Drawing.Point(3, 49)
        Me.MA_Green_PictureBox.Name = "MA_Green_PictureBox"
        Me.MA_Green_PictureBox.Size = New System.Drawing.Size(94, 40)
        Me.MA_Green_PictureBox.TabIndex = 1
        Me.MA_Green_PictureBox.TabStop = False
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 3
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.Brightness_Value_Lab, 2, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MA_Bri_RaBtn, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Contrast_Value_Lab, 2, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.MA_Cont_RaBtn, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.MA_Others_Brightness_Lab, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.MA_Others_Contrast_Lab, 1, 1)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(180, 141)
        Me.TableLayoutPanel10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(180, 40)
        Me.TableLayoutPanel10.TabIndex = 28
        '
        'Brightness_Value_Lab
        '
        Me.Brightness_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Brightness_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Brightness_Value_Lab.Location = New System.Drawing.Point(123, 0)
        Me.Brightness_Value_Lab.Name = "Brightness_Value_Lab"
        Me.Brightness_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.Brightness_Value_Lab.TabIndex = 6
        Me.Brightness_Value_Lab.Text = "50"
        Me.Brightness_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Bri_RaBtn
        '
        Me.MA_Bri_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_Bri_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Bri_RaBtn.Location = New System.Drawing.Point(0, 0)
        Me.MA_Bri_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Bri_RaBtn.Name = "MA_Bri_RaBtn"
        Me.MA_Bri_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_Bri_RaBtn.TabIndex = 4
        Me.MA_Bri_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_Bri_RaBtn.UseVisualStyleBackColor = True
        '
        'Contrast_Value_Lab
        '
        Me.Contrast_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Contrast_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Contrast_Value_Lab.Location = New System.Drawing.Point(123, 20)
        Me.Contrast_Value_Lab.Name = "Contrast_Value_Lab"
        Me.Contrast_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.Contrast_Value_Lab.TabIndex = 9
        Me.Contrast_Value_Lab.Text = "50"
        Me.Contrast_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Cont_RaBtn
        '
        Me.MA_Cont_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_Cont_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Cont_RaBtn.Location = New System.Drawing.Point(0, 20)
        Me.MA_Cont_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Cont_RaBtn.Name = "MA_Cont_RaBtn"
        Me.MA_Cont_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_Cont_RaBtn.TabIndex = 4
        Me.MA_Cont_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_Cont_RaBtn.UseVisualStyleBackColor = True
        '
        'MA_Others_Brightness_Lab
        '
        Me.MA_Others_Brightness_Lab.AutoSize = True
        Me.MA_Others_Brightness_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Others_Brightness_Lab.Location = New System.Drawing.Point(20, 0)
        Me.MA_Others_Brightness_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Others_Brightness_Lab.Name = "MA_Others_Brightness_Lab"
        Me.MA_Others_Brightness_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Others_Brightness_Lab.TabIndex = 10
        Me.MA_Others_Brightness_Lab.Text = "Brightness"
        Me.MA_Others_Brightness_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Others_Contrast_Lab
        '
        Me.MA_Others_Contrast_Lab.AutoSize = True
        Me.MA_Others_Contrast_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Others_Contrast_Lab.Location = New System.Drawing.Point(20, 20)
        Me.MA_Others_Contrast_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Others_Contrast_Lab.Name = "MA_Others_Contrast_Lab"
        Me.MA_Others_Contrast_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Others_Contrast_Lab.TabIndex = 11
        Me.MA_Others_Contrast_Lab.Text = "Contrast"
        Me.MA_Others_Contrast_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Red_Lab
        '
        Me.MA_Red_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Red_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Red_Lab.Location = New System.Drawing.Point(100, 0)
        Me.MA_Red_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Red_Lab.Name = "MA_Red_Lab"
        Me.MA_Red_Lab.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.MA_Red_Lab.Size = New System.Drawing.Size(80, 46)
        Me.MA_Red_Lab.TabIndex = 0
        Me.MA_Red_Lab.Text = "Red"
        Me.MA_Red_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Blue_Lab
        '
        Me.MA_Blue_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Blue_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Blue_Lab.Location = New System.Drawing.Point(100, 92)
        Me.MA_Blue_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Blue_Lab.Name = "MA_Blue_Lab"
        Me.MA_Blue_Lab.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.MA_Blue_Lab.Size = New System.Drawing.Size(80, 46)
        Me.MA_Blue_Lab.TabIndex = 4
        Me.MA_Blue_Lab.Text = "Blue"
        Me.MA_Blue_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.RG_Value_Lab, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.RO_Value_Lab, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.MA_ROffset_RaBtn, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.MA_Red_Gain_Lab, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.MA_RGain_RaBtn, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.MA_Red_Offset_Lab, 1, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(180, 3)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(180, 40)
        Me.TableLayoutPanel4.TabIndex = 5
        '
        'RG_Value_Lab
        '
        Me.RG_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RG_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RG_Value_Lab.Location = New System.Drawing.Point(123, 0)
        Me.RG_Value_Lab.Name = "RG_Value_Lab"
        Me.RG_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.RG_Value_Lab.TabIndex = 6
        Me.RG_Value_Lab.Text = "128"
        Me.RG_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RO_Value_Lab
        '
        Me.RO_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RO_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RO_Value_Lab.Location = New System.Drawing.Point(123, 20)
        Me.RO_Value_Lab.Name = "RO_Value_Lab"
        Me.RO_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.RO_Value_Lab.TabIndex = 9
        Me.RO_Value_Lab.Text = "128"
        Me.RO_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_ROffset_RaBtn
        '
        Me.MA_ROffset_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_ROffset_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_ROffset_RaBtn.Location = New System.Drawing.Point(0, 20)
        Me.MA_ROffset_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_ROffset_RaBtn.Name = "MA_ROffset_RaBtn"
        Me.MA_ROffset_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_ROffset_RaBtn.TabIndex = 4
        Me.MA_ROffset_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_ROffset_RaBtn.UseVisualStyleBackColor = True
        '
        'MA_Red_Gain_Lab
        '
        Me.MA_Red_Gain_Lab.AutoSize = True
        Me.MA_Red_Gain_Lab.BackColor = System.Drawing.Color.Transparent
        Me.MA_Red_Gain_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Red_Gain_Lab.Location = New System.Drawing.Point(20, 0)
        Me.MA_Red_Gain_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Red_Gain_Lab.Name = "MA_Red_Gain_Lab"
        Me.MA_Red_Gain_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Red_Gain_Lab.TabIndex = 10
        Me.MA_Red_Gain_Lab.Text = "Gain"
        Me.MA_Red_Gain_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_RGain_RaBtn
        '
        Me.MA_RGain_RaBtn.BackColor = System.Drawing.Color.Transparent
        Me.MA_RGain_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_RGain_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_RGain_RaBtn.Location = New System.Drawing.Point(0, 0)
        Me.MA_RGain_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_RGain_RaBtn.Name = "MA_RGain_RaBtn"
        Me.MA_RGain_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_RGain_RaBtn.TabIndex = 4
        Me.MA_RGain_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_RGain_RaBtn.UseVisualStyleBackColor = False
        '
        'MA_Red_Offset_Lab
        '
        Me.MA_Red_Offset_Lab.AutoSize = True
        Me.MA_Red_Offset_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Red_Offset_Lab.Location = New System.Drawing.Point(20, 20)
        Me.MA_Red_Offset_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Red_Offset_Lab.Name = "MA_Red_Offset_Lab"
        Me.MA_Red_Offset_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Red_Offset_Lab.TabIndex = 11
        Me.MA_Red_Offset_Lab.Text = "Offset"
        Me.MA_Red_Offset_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Others_Lab
        '
        Me.MA_Others_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Others_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Others_Lab.Location = New System.Drawing.Point(100, 138)
        Me.MA_Others_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Others_Lab.Name = "MA_Others_Lab"
        Me.MA_Others_Lab.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.MA_Others_Lab.Size = New System.Drawing.Size(80, 46)
        Me.MA_Others_Lab.TabIndex = 30
        Me.MA_Others_Lab.Text = "Others"
        Me.MA_Others_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 3
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.BG_Value_Lab, 2, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.MA_BGain_RaBtn, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.BO_Value_Lab, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.MA_BOffset_RaBtn, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.MA_Blue_Gain_Lab, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.MA_Blue_Offset_Lab, 1, 1)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(180, 95)
        Me.TableLayoutPanel7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(180, 40)
        Me.TableLayoutPanel7.TabIndex = 27
        '
        'BG_Value_Lab
        '
        Me.BG_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BG_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BG_Value_Lab.Location = New System.Drawing.Point(123, 0)
        Me.BG_Value_Lab.Name = "BG_Value_Lab"
        Me.BG_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.BG_Value_Lab.TabIndex = 8
        Me.BG_Value_Lab.Text = "128"
        Me.BG_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_BGain_RaBtn
        '
        Me.MA_BGain_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_BGain_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_BGain_RaBtn.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_BGain_RaBtn.Location = New System.Drawing.Point(0, 0)
        Me.MA_BGain_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_BGain_RaBtn.Name = "MA_BGain_RaBtn"
        Me.MA_BGain_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_BGain_RaBtn.TabIndex = 23
        Me.MA_BGain_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_BGain_RaBtn.UseVisualStyleBackColor = True
        '
        'BO_Value_Lab
        '
        Me.BO_Value_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BO_Value_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BO_Value_Lab.Location = New System.Drawing.Point(123, 20)
        Me.BO_Value_Lab.Name = "BO_Value_Lab"
        Me.BO_Value_Lab.Size = New System.Drawing.Size(54, 20)
        Me.BO_Value_Lab.TabIndex = 11
        Me.BO_Value_Lab.Text = "128"
        Me.BO_Value_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_BOffset_RaBtn
        '
        Me.MA_BOffset_RaBtn.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_BOffset_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_BOffset_RaBtn.Location = New System.Drawing.Point(0, 20)
        Me.MA_BOffset_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_BOffset_RaBtn.Name = "MA_BOffset_RaBtn"
        Me.MA_BOffset_RaBtn.Size = New System.Drawing.Size(20, 20)
        Me.MA_BOffset_RaBtn.TabIndex = 24
        Me.MA_BOffset_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MA_BOffset_RaBtn.UseVisualStyleBackColor = True
        '
        'MA_Blue_Gain_Lab
        '
        Me.MA_Blue_Gain_Lab.AutoSize = True
        Me.MA_Blue_Gain_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Blue_Gain_Lab.Location = New System.Drawing.Point(20, 0)
        Me.MA_Blue_Gain_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Blue_Gain_Lab.Name = "MA_Blue_Gain_Lab"
        Me.MA_Blue_Gain_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Blue_Gain_Lab.TabIndex = 25
        Me.MA_Blue_Gain_Lab.Text = "Gain"
        Me.MA_Blue_Gain_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MA_Blue_Offset_Lab
        '
        Me.MA_Blue_Offset_Lab.AutoSize = True
        Me.MA_Blue_Offset_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Blue_Offset_Lab.Location = New System.Drawing.Point(20, 20)
        Me.MA_Blue_Offset_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Blue_Offset_Lab.Name = "MA_Blue_Offset_Lab"
        Me.MA_Blue_Offset_Lab.Size = New System.Drawing.Size(100, 20)
        Me.MA_Blue_Offset_Lab.TabIndex = 26
        Me.MA_Blue_Offset_Lab.Text = "Offset"
        Me.MA_Blue_Offset_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "tab_TV_Wall.png")
        Me.ImageList1.Images.SetKeyName(1, "tab_Advance.png")
        Me.ImageList1.Images.SetKeyName(2, "tab_TV_Wall_click .png")
        Me.ImageList1.Images.SetKeyName(3, "tab_Advance_click.png")
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.34087!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 44.65913!))
        Me.TableLayoutPanel6.Controls.Add(Me.States_Model_v_Lab, 1, 5)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Model_Lab, 0, 5)
    End Sub

End Class
