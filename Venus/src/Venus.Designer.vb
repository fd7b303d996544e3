Partial Class Venus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'CM_lLevel_Lab
        '
        Me.CM_lLevel_Lab.Location = New System.Drawing.Point(180, 29)
        Me.CM_lLevel_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.CM_lLevel_Lab.Name = "CM_lLevel_Lab"
        Me.CM_lLevel_Lab.Size = New System.Drawing.Size(60, 24)
        Me.CM_lLevel_Lab.TabIndex = 46
        Me.CM_lLevel_Lab.Text = "Level :"
        Me.CM_lLevel_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'CM_lTP_Lab
        '
        Me.CM_lTP_Lab.BackColor = System.Drawing.Color.Transparent
        Me.CM_lTP_Lab.Location = New System.Drawing.Point(20, 29)
        Me.CM_lTP_Lab.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.CM_lTP_Lab.Name = "CM_lTP_Lab"
        Me.CM_lTP_Lab.Size = New System.Drawing.Size(99, 24)
        Me.CM_lTP_Lab.TabIndex = 44
        Me.CM_lTP_Lab.Text = "Test Pattern:"
        Me.CM_lTP_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'LastResult_Lab
        '
        Me.LastResult_Lab.AutoSize = True
        Me.LastResult_Lab.Location = New System.Drawing.Point(20, 59)
        Me.LastResult_Lab.Name = "LastResult_Lab"
        Me.LastResult_Lab.Size = New System.Drawing.Size(48, 21)
        Me.LastResult_Lab.TabIndex = 48
        Me.LastResult_Lab.Text = "Result"
        Me.LastResult_Lab.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel8.ColumnCount = 6
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel8.Controls.Add(Me.L_sx_Lab, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_sx_v_Lab, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.L_sy_Lab, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_sy_v_Lab, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.L_L_Lab, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_L_v_Lab, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.L_X_Lab, 3, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_X_v_Lab, 3, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.L_Y_Lab, 4, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_Y_v_Lab, 4, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.L_Z_Lab, 5, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.L_Z_v_Lab, 5, 1)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(25, 83)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(376, 51)
        Me.TableLayoutPanel8.TabIndex = 42
        '
        'L_sx_Lab
        '
        Me.L_sx_Lab.AutoSize = True
        Me.L_sx_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_sx_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_sx_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_sx_Lab.Location = New System.Drawing.Point(1, 1)
        Me.L_sx_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_sx_Lab.Name = "L_sx_Lab"
        Me.L_sx_Lab.Size = New System.Drawing.Size(61, 18)
        Me.L_sx_Lab.TabIndex = 0
        Me.L_sx_Lab.Text = "x"
        Me.L_sx_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_sx_v_Lab
        '
        Me.L_sx_v_Lab.AutoSize = True
        Me.L_sx_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_sx_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_sx_v_Lab.Location = New System.Drawing.Point(1, 20)
        Me.L_sx_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_sx_v_Lab.Name = "L_sx_v_Lab"
        Me.L_sx_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_sx_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.L_sx_v_Lab.TabIndex = 4
        Me.L_sx_v_Lab.Text = "0.0000"
        Me.L_sx_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_sy_Lab
        '
        Me.L_sy_Lab.AutoSize = True
        Me.L_sy_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_sy_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_sy_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_sy_Lab.Location = New System.Drawing.Point(63, 1)
        Me.L_sy_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_sy_Lab.Name = "L_sy_Lab"
        Me.L_sy_Lab.Size = New System.Drawing.Size(61, 18)
        Me.L_sy_Lab.TabIndex = 5
        Me.L_sy_Lab.Text = "y"
        Me.L_sy_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_sy_v_Lab
        '
        Me.L_sy_v_Lab.AutoSize = True
        Me.L_sy_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_sy_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_sy_v_Lab.Location = New System.Drawing.Point(63, 20)
        Me.L_sy_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_sy_v_Lab.Name = "L_sy_v_Lab"
        Me.L_sy_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_sy_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.L_sy_v_Lab.TabIndex = 6
        Me.L_sy_v_Lab.Text = "0.0000"
        Me.L_sy_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_L_Lab
        '
        Me.L_L_Lab.AutoSize = True
        Me.L_L_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_L_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_L_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_L_Lab.Location = New System.Drawing.Point(125, 1)
        Me.L_L_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_L_Lab.Name = "L_L_Lab"
        Me.L_L_Lab.Size = New System.Drawing.Size(61, 18)
        Me.L_L_Lab.TabIndex = 7
        Me.L_L_Lab.Text = "L"
        Me.L_L_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_L_v_Lab
        '
        Me.L_L_v_Lab.AutoSize = True
        Me.L_L_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_L_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_L_v_Lab.Location = New System.Drawing.Point(125, 20)
        Me.L_L_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_L_v_Lab.Name = "L_L_v_Lab"
        Me.L_L_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.L_L_v_Lab.TabIndex = 7
        Me.L_L_v_Lab.Text = "0.0000"
        Me.L_L_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_X_Lab
        '
        Me.L_X_Lab.AutoSize = True
        Me.L_X_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_X_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_X_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_X_Lab.Location = New System.Drawing.Point(187, 1)
        Me.L_X_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_X_Lab.Name = "L_X_Lab"
        Me.L_X_Lab.Size = New System.Drawing.Size(61, 18)
        Me.L_X_Lab.TabIndex = 8
        Me.L_X_Lab.Text = "X"
        Me.L_X_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_X_v_Lab
        '
        Me.L_X_v_Lab.AutoSize = True
        Me.L_X_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_X_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_X_v_Lab.Location = New System.Drawing.Point(187, 20)
        Me.L_X_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_X_v_Lab.Name = "L_X_v_Lab"
        Me.L_X_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_X_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.L_X_v_Lab.TabIndex = 8
        Me.L_X_v_Lab.Text = "0.0000"
        Me.L_X_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Y_Lab
        '
        Me.L_Y_Lab.AutoSize = True
        Me.L_Y_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_Y_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Y_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Y_Lab.Location = New System.Drawing.Point(249, 1)
        Me.L_Y_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Y_Lab.Name = "L_Y_Lab"
        Me.L_Y_Lab.Size = New System.Drawing.Size(61, 18)
        Me.L_Y_Lab.TabIndex = 8
        Me.L_Y_Lab.Text = "Y"
        Me.L_Y_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Y_v_Lab
        '
        Me.L_Y_v_Lab.AutoSize = True
        Me.L_Y_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Y_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Y_v_Lab.Location = New System.Drawing.Point(249, 20)
        Me.L_Y_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Y_v_Lab.Name = "L_Y_v_Lab"
        Me.L_Y_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_Y_v_Lab.Size = New System.Drawing.Size(61, 30)
        Me.L_Y_v_Lab.TabIndex = 8
        Me.L_Y_v_Lab.Text = "0.0000"
        Me.L_Y_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Z_Lab
        '
        Me.L_Z_Lab.AutoSize = True
        Me.L_Z_Lab.BackColor = System.Drawing.Color.Silver
        Me.L_Z_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Z_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Z_Lab.Location = New System.Drawing.Point(311, 1)
        Me.L_Z_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Z_Lab.Name = "L_Z_Lab"
        Me.L_Z_Lab.Size = New System.Drawing.Size(64, 18)
        Me.L_Z_Lab.TabIndex = 8
        Me.L_Z_Lab.Text = "Z"
        Me.L_Z_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_Z_v_Lab
        '
        Me.L_Z_v_Lab.AutoSize = True
        Me.L_Z_v_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L_Z_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_Z_v_Lab.Location = New System.Drawing.Point(311, 20)
        Me.L_Z_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.L_Z_v_Lab.Name = "L_Z_v_Lab"
        Me.L_Z_v_Lab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_Z_v_Lab.Size = New System.Drawing.Size(64, 30)
        Me.L_Z_v_Lab.TabIndex = 8
        Me.L_Z_v_Lab.Text = "0.0000"
        Me.L_Z_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_CM_Title_DivLine
        '
        Me.PictureBox_CM_Title_DivLine.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_CM_Title_DivLine.BackgroundImage = My.Resources.Resources.tab_title_div_line
        Me.PictureBox_CM_Title_DivLine.Location = New System.Drawing.Point(25, 55)
        Me.PictureBox_CM_Title_DivLine.Name = "PictureBox_CM_Title_DivLine"
        Me.PictureBox_CM_Title_DivLine.Size = New System.Drawing.Size(574, 2)
        Me.PictureBox_CM_Title_DivLine.TabIndex = 50
        Me.PictureBox_CM_Title_DivLine.TabStop = False
        '
        'Label_CM_Title
        '
        Me.Label_CM_Title.AutoSize = True
        Me.Label_CM_Title.Font = New System.Drawing.Font("Gill Sans MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_CM_Title.Location = New System.Drawing.Point(20, 20)
        Me.Label_CM_Title.Name = "Label_CM_Title"
        Me.Label_CM_Title.Size = New System.Drawing.Size(123, 27)
        Me.Label_CM_Title.TabIndex = 49
        Me.Label_CM_Title.Text = "Colorimeter"
        '
        'Label_fakeButton_CM_Measure
        '
        Me.Label_fakeButton_CM_Measure.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_CM_Measure.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CM_Measure.Image = My.Resources.Resources.button_light_purple_bg_normal
        Me.Label_fakeButton_CM_Measure.Location = New System.Drawing.Point(498, 89)
        Me.Label_fakeButton_CM_Measure.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CM_Measure.Name = "Label_fakeButton_CM_Measure"
        Me.Label_fakeButton_CM_Measure.Size = New System.Drawing.Size(101, 31)
        Me.Label_fakeButton_CM_Measure.TabIndex = 0
        Me.Label_fakeButton_CM_Measure.Text = "Measure"
        Me.Label_fakeButton_CM_Measure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CM_Measure.UseCompatibleTextRendering = True
        '
        'TabPage_Adv_TestPattern
        '
        Me.TabPage_Adv_TestPattern.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabPage_Adv_TestPattern.Controls.Add(Me.Panel_TestPattern)
        Me.TabPage_Adv_TestPattern.Location = New System.Drawing.Point(4, 36)
        Me.TabPage_Adv_TestPattern.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Adv_TestPattern.Name = "TabPage_Adv_TestPattern"
        Me.TabPage_Adv_TestPattern.Size = New System.Drawing.Size(635, 419)
        Me.TabPage_Adv_TestPattern.TabIndex = 2
        Me.TabPage_Adv_TestPattern.Text = "Test Pattern"
        Me.TabPage_Adv_TestPattern.UseVisualStyleBackColor = True
        '
        'Panel_TestPattern
        '
        Me.Panel_TestPattern.Controls.Add(Me.TP_CT_GroupBox)
        Me.Panel_TestPattern.Controls.Add(Me.TP_ID_v_Lab)
        Me.Panel_TestPattern.Controls.Add(Me.TP_ID_Lab)
        Me.Panel_TestPattern.Controls.Add(Me.GroupBox_TP_Level)
        Me.Panel_TestPattern.Controls.Add(Me.PictureBox_TP_Title_DivLine)
        Me.Panel_TestPattern.Controls.Add(Me.Label_TP_Title)
        Me.Panel_TestPattern.Controls.Add(Me.TableLayoutPanel16)
        Me.Panel_TestPattern.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_TestPattern.Location = New System.Drawing.Point(0, 0)
        Me.Panel_TestPattern.Name = "Panel_TestPattern"
        Me.Panel_TestPattern.Size = New System.Drawing.Size(635, 419)
        Me.Panel_TestPattern.TabIndex = 0
        '
        'TP_CT_GroupBox
        '
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Warm_Label)
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Neutral_Label)
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Cool_Label)
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Warm_RadioButton)
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Neutral_RadioButton)
        Me.TP_CT_GroupBox.Controls.Add(Me.TP_CT_Cool_RadioButton)
        Me.TP_CT_GroupBox.Location = New System.Drawing.Point(24, 266)
        Me.TP_CT_GroupBox.Name = "TP_CT_GroupBox"
        Me.TP_CT_GroupBox.Size = New System.Drawing.Size(146, 99)
        Me.TP_CT_GroupBox.TabIndex = 26
        Me.TP_CT_GroupBox.TabStop = False
        Me.TP_CT_GroupBox.Text = "Color Temperature"
        '
        'TP_CT_Warm_Label
        '
        Me.TP_CT_Warm_Label.AutoSize = True
        Me.TP_CT_Warm_Label.BackColor = System.Drawing.Color.Transparent
        Me.TP_CT_Warm_Label.Location = New System.Drawing.Point(38, 68)
        Me.TP_CT_Warm_Label.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_CT_Warm_Label.Name = "TP_CT_Warm_Label"
        Me.TP_CT_Warm_Label.Size = New System.Drawing.Size(49, 21)
        Me.TP_CT_Warm_Label.TabIndex = 16
        Me.TP_CT_Warm_Label.Text = "Warm"
        Me.TP_CT_Warm_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_CT_Neutral_Label
        '
        Me.TP_CT_Neutral_Label.AutoSize = True
        Me.TP_CT_Neutral_Label.BackColor = System.Drawing.Color.Transparent
        Me.TP_CT_Neutral_Label.Location = New System.Drawing.Point(38, 46)
        Me.TP_CT_Neutral_Label.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_CT_Neutral_Label.Name = "TP_CT_Neutral_Label"
        Me.TP_CT_Neutral_Label.Size = New System.Drawing.Size(57, 21)
        Me.TP_CT_Neutral_Label.TabIndex = 15
        Me.TP_CT_Neutral_Label.Text = "Neutral"
        Me.TP_CT_Neutral_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_CT_Cool_Label
        '
        Me.TP_CT_Cool_Label.AutoSize = True
        Me.TP_CT_Cool_Label.BackColor = System.Drawing.Color.Transparent
        Me.TP_CT_Cool_Label.Location = New System.Drawing.Point(38, 24)
        Me.TP_CT_Cool_Label.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_CT_Cool_Label.Name = "TP_CT_Cool_Label"
        Me.TP_CT_Cool_Label.Size = New System.Drawing.Size(40, 21)
        Me.TP_CT_Cool_Label.TabIndex = 14
        Me.TP_CT_Cool_Label.Text = "Cool"
        Me.TP_CT_Cool_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_CT_Warm_RadioButton
        '
        Me.TP_CT_Warm_RadioButton.AutoSize = True
        Me.TP_CT_Warm_RadioButton.Location = New System.Drawing.Point(21, 72)
        Me.TP_CT_Warm_RadioButton.Name = "TP_CT_Warm_RadioButton"
        Me.TP_CT_Warm_RadioButton.Size = New System.Drawing.Size(14, 13)
        Me.TP_CT_Warm_RadioButton.TabIndex = 2
        Me.TP_CT_Warm_RadioButton.TabStop = True
        Me.TP_CT_Warm_RadioButton.UseVisualStyleBackColor = True
        '
        'TP_CT_Neutral_RadioButton
        '
        Me.TP_CT_Neutral_RadioButton.AutoSize = True
        Me.TP_CT_Neutral_RadioButton.Location = New System.Drawing.Point(21, 50)
        Me.TP_CT_Neutral_RadioButton.Name = "TP_CT_Neutral_RadioButton"
        Me.TP_CT_Neutral_RadioButton.Size = New System.Drawing.Size(14, 13)
        Me.TP_CT_Neutral_RadioButton.TabIndex = 1
        Me.TP_CT_Neutral_RadioButton.TabStop = True
        Me.TP_CT_Neutral_RadioButton.UseVisualStyleBackColor = True
        '
        'TP_CT_Cool_RadioButton
        '
        Me.TP_CT_Cool_RadioButton.AutoSize = True
        Me.TP_CT_Cool_RadioButton.Location = New System.Drawing.Point(21, 28)
        Me.TP_CT_Cool_RadioButton.Name = "TP_CT_Cool_RadioButton"
        Me.TP_CT_Cool_RadioButton.Size = New System.Drawing.Size(14, 13)
        Me.TP_CT_Cool_RadioButton.TabIndex = 0
        Me.TP_CT_Cool_RadioButton.TabStop = True
        Me.TP_CT_Cool_RadioButton.UseVisualStyleBackColor = True
        '
        'TP_ID_v_Lab
        '
        Me.TP_ID_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TP_ID_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_ID_v_Lab.Location = New System.Drawing.Point(504, 24)
        Me.TP_ID_v_Lab.Name = "TP_ID_v_Lab"
        Me.TP_ID_v_Lab.Size = New System.Drawing.Size(56, 21)
        Me.TP_ID_v_Lab.TabIndex = 25
        Me.TP_ID_v_Lab.Text = "1"
        Me.TP_ID_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_ID_Lab
        '
        Me.TP_ID_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TP_ID_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_ID_Lab.Location = New System.Drawing.Point(418, 24)
        Me.TP_ID_Lab.Name = "TP_ID_Lab"
        Me.TP_ID_Lab.Size = New System.Drawing.Size(99, 21)
        Me.TP_ID_Lab.TabIndex = 24
        Me.TP_ID_Lab.Text = "Monitor ID : "
        Me.TP_ID_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_TP_Level
        '
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_All_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_Single_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_LevelMax_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_LevelMax_v_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_LevelMin_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_LevelMin_v_Lab)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_All_RaBtn)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_Single_RaBtn)
        Me.GroupBox_TP_Level.Controls.Add(Me.TP_Level_TextBox)
        Me.GroupBox_TP_Level.Controls.Add(Me.Label_fakeButton_TP_Set)
        Me.GroupBox_TP_Level.Location = New System.Drawing.Point(188, 266)
        Me.GroupBox_TP_Level.Name = "GroupBox_TP_Level"
        Me.GroupBox_TP_Level.Size = New System.Drawing.Size(414, 100)
        Me.GroupBox_TP_Level.TabIndex = 11
        Me.GroupBox_TP_Level.TabStop = False
        Me.GroupBox_TP_Level.Text = "Level"
        '
        'TP_All_Lab
        '
        Me.TP_All_Lab.AutoSize = True
        Me.TP_All_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_All_Lab.Location = New System.Drawing.Point(355, 65)
        Me.TP_All_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_All_Lab.Name = "TP_All_Lab"
        Me.TP_All_Lab.Size = New System.Drawing.Size(26, 21)
        Me.TP_All_Lab.TabIndex = 14
        Me.TP_All_Lab.Text = "All"
        Me.TP_All_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_Single_Lab
        '
        Me.TP_Single_Lab.AutoSize = True
        Me.TP_Single_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_Single_Lab.Location = New System.Drawing.Point(355, 27)
        Me.TP_Single_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_Single_Lab.Name = "TP_Single_Lab"
        Me.TP_Single_Lab.Size = New System.Drawing.Size(44, 21)
        Me.TP_Single_Lab.TabIndex = 13
        Me.TP_Single_Lab.Text = "Single"
        Me.TP_Single_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TP_LevelMax_Lab
        '
        Me.TP_LevelMax_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TP_LevelMax_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_LevelMax_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_LevelMax_Lab.Location = New System.Drawing.Point(16, 68)
        Me.TP_LevelMax_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_LevelMax_Lab.Name = "TP_LevelMax_Lab"
        Me.TP_LevelMax_Lab.Size = New System.Drawing.Size(49, 22)
        Me.TP_LevelMax_Lab.TabIndex = 4
        Me.TP_LevelMax_Lab.Text = "Max :"
        Me.TP_LevelMax_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TP_LevelMax_v_Lab
        '
        Me.TP_LevelMax_v_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_LevelMax_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_LevelMax_v_Lab.Location = New System.Drawing.Point(58, 72)
        Me.TP_LevelMax_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_LevelMax_v_Lab.Name = "TP_LevelMax_v_Lab"
        Me.TP_LevelMax_v_Lab.Size = New System.Drawing.Size(29, 16)
        Me.TP_LevelMax_v_Lab.TabIndex = 12
        Me.TP_LevelMax_v_Lab.Text = "255"
        Me.TP_LevelMax_v_Lab.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TP_LevelMin_Lab
        '
        Me.TP_LevelMin_Lab.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TP_LevelMin_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_LevelMin_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_LevelMin_Lab.Location = New System.Drawing.Point(16, 19)
        Me.TP_LevelMin_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_LevelMin_Lab.Name = "TP_LevelMin_Lab"
        Me.TP_LevelMin_Lab.Size = New System.Drawing.Size(49, 22)
        Me.TP_LevelMin_Lab.TabIndex = 5
        Me.TP_LevelMin_Lab.Text = "Min :"
        Me.TP_LevelMin_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TP_LevelMin_v_Lab
        '
        Me.TP_LevelMin_v_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_LevelMin_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP_LevelMin_v_Lab.Location = New System.Drawing.Point(58, 23)
        Me.TP_LevelMin_v_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_LevelMin_v_Lab.Name = "TP_LevelMin_v_Lab"
        Me.TP_LevelMin_v_Lab.Size = New System.Drawing.Size(29, 16)
        Me.TP_LevelMin_v_Lab.TabIndex = 11
        Me.TP_LevelMin_v_Lab.Text = "0"
        Me.TP_LevelMin_v_Lab.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'TP_All_RaBtn
        '
        Me.TP_All_RaBtn.AutoSize = True
        Me.TP_All_RaBtn.BackColor = System.Drawing.Color.Transparent
        Me.TP_All_RaBtn.Location = New System.Drawing.Point(341, 69)
        Me.TP_All_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_All_RaBtn.Name = "TP_All_RaBtn"
        Me.TP_All_RaBtn.Size = New System.Drawing.Size(14, 13)
        Me.TP_All_RaBtn.TabIndex = 10
        Me.TP_All_RaBtn.TabStop = True
        Me.TP_All_RaBtn.UseVisualStyleBackColor = False
        '
        'TP_Single_RaBtn
        '
        Me.TP_Single_RaBtn.AutoSize = True
        Me.TP_Single_RaBtn.BackColor = System.Drawing.Color.Transparent
        Me.TP_Single_RaBtn.Location = New System.Drawing.Point(341, 31)
        Me.TP_Single_RaBtn.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_Single_RaBtn.Name = "TP_Single_RaBtn"
        Me.TP_Single_RaBtn.Size = New System.Drawing.Size(14, 13)
        Me.TP_Single_RaBtn.TabIndex = 9
        Me.TP_Single_RaBtn.TabStop = True
        Me.TP_Single_RaBtn.UseVisualStyleBackColor = False
        '
        'TP_Level_TextBox
        '
        Me.TP_Level_TextBox.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TP_Level_TextBox.Location = New System.Drawing.Point(92, 43)
        Me.TP_Level_TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.TP_Level_TextBox.Name = "TP_Level_TextBox"
        Me.TP_Level_TextBox.Size = New System.Drawing.Size(101, 25)
        Me.TP_Level_TextBox.TabIndex = 3
        Me.TP_Level_TextBox.Text = "255"
        Me.TP_Level_TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label_fakeButton_TP_Set
        '
        Me.Label_fakeButton_TP_Set.BackColor = System.Drawing.Color.Transparent
        Me.Label_fakeButton_TP_Set.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_TP_Set.Image = My.Resources.Resources.button_light_purple_bg_normal
        Me.Label_fakeButton_TP_Set.Location = New System.Drawing.Point(215, 41)
        Me.Label_fakeButton_TP_Set.Name = "Label_fakeButton_TP_Set"
        Me.Label_fakeButton_TP_Set.Size = New System.Drawing.Size(101, 31)
        Me.Label_fakeButton_TP_Set.TabIndex = 8
        Me.Label_fakeButton_TP_Set.Text = "Set"
        Me.Label_fakeButton_TP_Set.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_TP_Set.UseCompatibleTextRendering = True
        '
        'PictureBox_TP_Title_DivLine
        '
        Me.PictureBox_TP_Title_DivLine.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_TP_Title_DivLine.BackgroundImage = My.Resources.Resources.tab_title_div_line
        Me.PictureBox_TP_Title_DivLine.Location = New System.Drawing.Point(25, 55)
        Me.PictureBox_TP_Title_DivLine.Name = "PictureBox_TP_Title_DivLine"
        Me.PictureBox_TP_Title_DivLine.Size = New System.Drawing.Size(574, 2)
        Me.PictureBox_TP_Title_DivLine.TabIndex = 10
        Me.PictureBox_TP_Title_DivLine.TabStop = False
        '
        'Label_TP_Title
        '
        Me.Label_TP_Title.AutoSize = True
        Me.Label_TP_Title.Font = New System.Drawing.Font("Gill Sans MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TP_Title.Location = New System.Drawing.Point(20, 20)
        Me.Label_TP_Title.Name = "Label_TP_Title"
        Me.Label_TP_Title.Size = New System.Drawing.Size(125, 27)
        Me.Label_TP_Title.TabIndex = 9
        Me.Label_TP_Title.Text = "Test Pattern"
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TableLayoutPanel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TableLayoutPanel16.ColumnCount = 5
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.TP_White_PictureBox, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Red_PictureBox, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Green_PictureBox, 2, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Blue_PictureBox, 3, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_None_PictureBox, 4, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_White_RaBtn, 0, 2)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Red_RaBtn, 1, 2)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Green_Btn, 2, 2)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Blue_RaBtn, 3, 2)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_White_Lab, 0, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Red_Lab, 1, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Green_Lab, 2, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_Blue_Lab, 3, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_None_RaBtn, 4, 2)
        Me.TableLayoutPanel16.Controls.Add(Me.TP_External_Lab, 4, 1)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(28, 78)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 3
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(574, 162)
        Me.TableLayoutPanel16.TabIndex = 6
        '
        'TP_White_PictureBox
        '
        Me.TP_White_PictureBox.BackColor = System.Drawing.Color.White
        Me.TP_White_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_White_PictureBox.Location = New System.Drawing.Point(5, 5)
        Me.TP_White_PictureBox.Margin = New System.Windows.Forms.Padding(5)
        Me.TP_White_PictureBox.Name = "TP_White_PictureBox"
        Me.TP_White_PictureBox.Size = New System.Drawing.Size(104, 112)
        Me.TP_White_PictureBox.TabIndex = 10
        Me.TP_White_PictureBox.TabStop = False
        '
        'TP_Red_PictureBox
        '
        Me.TP_Red_PictureBox.BackColor = System.Drawing.Color.Red
        Me.TP_Red_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Red_PictureBox.Location = New System.Drawing.Point(119, 5)
        Me.TP_Red_PictureBox.Margin = New System.Windows.Forms.Padding(5)
        Me.TP_Red_PictureBox.Name = "TP_Red_PictureBox"
        Me.TP_Red_PictureBox.Size = New System.Drawing.Size(104, 112)
        Me.TP_Red_PictureBox.TabIndex = 11
        Me.TP_Red_PictureBox.TabStop = False
        '
        'TP_Green_PictureBox
        '
        Me.TP_Green_PictureBox.BackColor = System.Drawing.Color.Green
        Me.TP_Green_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Green_PictureBox.Location = New System.Drawing.Point(233, 5)
        Me.TP_Green_PictureBox.Margin = New System.Windows.Forms.Padding(5)
        Me.TP_Green_PictureBox.Name = "TP_Green_PictureBox"
        Me.TP_Green_PictureBox.Size = New System.Drawing.Size(104, 112)
        Me.TP_Green_PictureBox.TabIndex = 12
        Me.TP_Green_PictureBox.TabStop = False
        '
        'TP_Blue_PictureBox
        '
        Me.TP_Blue_PictureBox.BackColor = System.Drawing.Color.Blue
        Me.TP_Blue_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Blue_PictureBox.Location = New System.Drawing.Point(347, 5)
        Me.TP_Blue_PictureBox.Margin = New System.Windows.Forms.Padding(5)
        Me.TP_Blue_PictureBox.Name = "TP_Blue_PictureBox"
        Me.TP_Blue_PictureBox.Size = New System.Drawing.Size(104, 112)
        Me.TP_Blue_PictureBox.TabIndex = 13
        Me.TP_Blue_PictureBox.TabStop = False
        '
        'TP_None_PictureBox
        '
        Me.TP_None_PictureBox.BackColor = System.Drawing.Color.Gray
        Me.TP_None_PictureBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_None_PictureBox.Location = New System.Drawing.Point(461, 5)
        Me.TP_None_PictureBox.Margin = New System.Windows.Forms.Padding(5)
        Me.TP_None_PictureBox.Name = "TP_None_PictureBox"
        Me.TP_None_PictureBox.Size = New System.Drawing.Size(108, 112)
        Me.TP_None_PictureBox.TabIndex = 14
        Me.TP_None_PictureBox.TabStop = False
        '
        'TP_White_RaBtn
        '
        Me.TP_White_RaBtn.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TP_White_RaBtn.Checked = True
        Me.TP_White_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_White_RaBtn.Location = New System.Drawing.Point(3, 142)
        Me.TP_White_RaBtn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TP_White_RaBtn.Name = "TP_White_RaBtn"
        Me.TP_White_RaBtn.Size = New System.Drawing.Size(108, 20)
        Me.TP_White_RaBtn.TabIndex = 5
        Me.TP_White_RaBtn.TabStop = True
        Me.TP_White_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TP_White_RaBtn.UseVisualStyleBackColor = True
        '
        'TP_Red_RaBtn
        '
        Me.TP_Red_RaBtn.AutoSize = True
        Me.TP_Red_RaBtn.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TP_Red_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Red_RaBtn.Location = New System.Drawing.Point(117, 142)
        Me.TP_Red_RaBtn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TP_Red_RaBtn.Name = "TP_Red_RaBtn"
        Me.TP_Red_RaBtn.Size = New System.Drawing.Size(108, 20)
        Me.TP_Red_RaBtn.TabIndex = 6
        Me.TP_Red_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TP_Red_RaBtn.UseVisualStyleBackColor = True
        '
        'TP_Green_Btn
        '
        Me.TP_Green_Btn.AutoSize = True
        Me.TP_Green_Btn.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TP_Green_Btn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Green_Btn.Location = New System.Drawing.Point(231, 142)
        Me.TP_Green_Btn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TP_Green_Btn.Name = "TP_Green_Btn"
        Me.TP_Green_Btn.Size = New System.Drawing.Size(108, 20)
        Me.TP_Green_Btn.TabIndex = 7
        Me.TP_Green_Btn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TP_Green_Btn.UseVisualStyleBackColor = True
        '
        'TP_Blue_RaBtn
        '
        Me.TP_Blue_RaBtn.AutoSize = True
        Me.TP_Blue_RaBtn.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TP_Blue_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Blue_RaBtn.Location = New System.Drawing.Point(345, 142)
        Me.TP_Blue_RaBtn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TP_Blue_RaBtn.Name = "TP_Blue_RaBtn"
        Me.TP_Blue_RaBtn.Size = New System.Drawing.Size(108, 20)
        Me.TP_Blue_RaBtn.TabIndex = 8
        Me.TP_Blue_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TP_Blue_RaBtn.UseVisualStyleBackColor = True
        '
        'TP_White_Lab
        '
        Me.TP_White_Lab.AutoSize = True
        Me.TP_White_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_White_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_White_Lab.Location = New System.Drawing.Point(3, 122)
        Me.TP_White_Lab.Name = "TP_White_Lab"
        Me.TP_White_Lab.Size = New System.Drawing.Size(108, 20)
        Me.TP_White_Lab.TabIndex = 15
        Me.TP_White_Lab.Text = "White"
        Me.TP_White_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_Red_Lab
        '
        Me.TP_Red_Lab.AutoSize = True
        Me.TP_Red_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_Red_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Red_Lab.Location = New System.Drawing.Point(117, 122)
        Me.TP_Red_Lab.Name = "TP_Red_Lab"
        Me.TP_Red_Lab.Size = New System.Drawing.Size(108, 20)
        Me.TP_Red_Lab.TabIndex = 16
        Me.TP_Red_Lab.Text = "Red"
        Me.TP_Red_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_Green_Lab
        '
        Me.TP_Green_Lab.AutoSize = True
        Me.TP_Green_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_Green_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Green_Lab.Location = New System.Drawing.Point(231, 122)
        Me.TP_Green_Lab.Name = "TP_Green_Lab"
        Me.TP_Green_Lab.Size = New System.Drawing.Size(108, 20)
        Me.TP_Green_Lab.TabIndex = 17
        Me.TP_Green_Lab.Text = "Green"
        Me.TP_Green_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_Blue_Lab
        '
        Me.TP_Blue_Lab.AutoSize = True
        Me.TP_Blue_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_Blue_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_Blue_Lab.Location = New System.Drawing.Point(345, 122)
        Me.TP_Blue_Lab.Name = "TP_Blue_Lab"
        Me.TP_Blue_Lab.Size = New System.Drawing.Size(108, 20)
        Me.TP_Blue_Lab.TabIndex = 18
        Me.TP_Blue_Lab.Text = "Blue"
        Me.TP_Blue_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TP_None_RaBtn
        '
        Me.TP_None_RaBtn.AutoSize = True
        Me.TP_None_RaBtn.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.TP_None_RaBtn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_None_RaBtn.Location = New System.Drawing.Point(459, 142)
        Me.TP_None_RaBtn.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.TP_None_RaBtn.Name = "TP_None_RaBtn"
        Me.TP_None_RaBtn.Size = New System.Drawing.Size(112, 20)
        Me.TP_None_RaBtn.TabIndex = 9
        Me.TP_None_RaBtn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.TP_None_RaBtn.UseVisualStyleBackColor = True
        '
        'TP_External_Lab
        '
        Me.TP_External_Lab.AutoSize = True
        Me.TP_External_Lab.BackColor = System.Drawing.Color.Transparent
        Me.TP_External_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TP_External_Lab.Location = New System.Drawing.Point(459, 122)
        Me.TP_External_Lab.Name = "TP_External_Lab"
        Me.TP_External_Lab.Size = New System.Drawing.Size(112, 20)
        Me.TP_External_Lab.TabIndex = 19
        Me.TP_External_Lab.Text = "External"
        Me.TP_External_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage_Adv_ManualAdjust
        '
        Me.TabPage_Adv_ManualAdjust.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.TabPage_Adv_ManualAdjust.Controls.Add(Me.Panel_ManualAdjust)
        Me.TabPage_Adv_ManualAdjust.Location = New System.Drawing.Point(4, 36)
        Me.TabPage_Adv_ManualAdjust.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage_Adv_ManualAdjust.Name = "TabPage_Adv_ManualAdjust"
        Me.TabPage_Adv_ManualAdjust.Size = New System.Drawing.Size(635, 419)
        Me.TabPage_Adv_ManualAdjust.TabIndex = 3
        Me.TabPage_Adv_ManualAdjust.Text = "Manual Adjust"
        Me.TabPage_Adv_ManualAdjust.UseVisualStyleBackColor = True
        '
        'Panel_ManualAdjust
        '
        Me.Panel_ManualAdjust.Controls.Add(Me.MA_WithoutMesure_CheckBox)
        Me.Panel_ManualAdjust.Controls.Add(Me.TableLayoutPanel11)
        Me.Panel_ManualAdjust.Controls.Add(Me.MA_CIE1931_PictureBox)
        Me.Panel_ManualAdjust.Controls.Add(Me.PictureBox7)
        Me.Panel_ManualAdjust.Controls.Add(Me.PictureBox6)
        Me.Panel_ManualAdjust.Controls.Add(Me.PictureBox5)
        Me.Panel_ManualAdjust.Controls.Add(Me.PictureBox4)
        Me.Panel_ManualAdjust.Controls.Add(Me.MA_ID_v_Lab)
        Me.Panel_ManualAdjust.Controls.Add(Me.MA_ID_Lab)
        Me.Panel_ManualAdjust.Controls.Add(Me.GroupBox_MA_Adjust)
        Me.Panel_ManualAdjust.Controls.Add(Me.PictureBox_MA_Title_DivLine)
        Me.Panel_ManualAdjust.Controls.Add(Me.Label_MA_Title)
        Me.Panel_ManualAdjust.Controls.Add(Me.MA_CurrentValue_Lab)
        Me.Panel_ManualAdjust.Controls.Add(Me.TableLayoutPanel9)
        Me.Panel_ManualAdjust.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_ManualAdjust.Location = New System.Drawing.Point(0, 0)
        Me.Panel_ManualAdjust.Name = "Panel_ManualAdjust"
        Me.Panel_ManualAdjust.Size = New System.Drawing.Size(635, 419)
        Me.Panel_ManualAdjust.TabIndex = 0
        '
        'MA_WithoutMesure_CheckBox
        '
        Me.MA_WithoutMesure_CheckBox.AutoSize = True
        Me.MA_WithoutMesure_CheckBox.Location = New System.Drawing.Point(11, 285)
        Me.MA_WithoutMesure_CheckBox.Name = "MA_WithoutMesure_CheckBox"
        Me.MA_WithoutMesure_CheckBox.Size = New System.Drawing.Size(168, 25)
        Me.MA_WithoutMesure_CheckBox.TabIndex = 24
        Me.MA_WithoutMesure_CheckBox.Text = "Without measurement"
        Me.MA_WithoutMesure_CheckBox.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel11.ColumnCount = 3
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.Controls.Add(Me.MA_Z_Lab, 2, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_Y_Lab, 1, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_X_Lab, 0, 2)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_L_Lab, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_sx_Lab, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_Z_v_Lab, 2, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_Y_v_Lab, 1, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_X_v_Lab, 0, 3)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_L_v_Lab, 2, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_sy_v_Lab, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.MA_sx_v_Lab, 0, 1)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(11, 312)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 4
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(240, 90)
        Me.TableLayoutPanel11.TabIndex = 29
        '
        'MA_Z_Lab
        '
        Me.MA_Z_Lab.AutoSize = True
        Me.MA_Z_Lab.BackColor = System.Drawing.Color.Silver
        Me.MA_Z_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Z_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Z_Lab.Location = New System.Drawing.Point(159, 45)
        Me.MA_Z_Lab.Margin = New System.Windows.Forms.Padding(0)
        Me.MA_Z_Lab.Name = "MA_Z_Lab"
        Me.MA_Z_Lab.Size = New System.Drawing.Size(80, 21)
        Me.MA_Z_Lab.TabIndex = 17
        Me.MA_Z_Lab.Text = "Z"
        Me.MA_Z_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MA_Y_Lab
        '
        Me.MA_Y_Lab.AutoSize = True
        Me.MA_Y_Lab.BackColor = System.Drawing.Color.Silver
        Me.MA_Y_Lab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MA_Y_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MA_Y_Lab.Location = New System.Drawing.Point(80, 45)
        Me.MA_Y_Lab.Margin = New System.Windows.Forms.Padding(0)
    End Sub
End Class
