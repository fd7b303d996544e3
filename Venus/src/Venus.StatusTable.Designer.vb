Partial Public Class Venus
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarBL_v_Lab, 1, 16)
        Me.TableLayoutPanel6.Controls.Add(Me.States_PrjName_Lab, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.States_PrjName_v_Lab, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TileEnable_v_Lab, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TileEnable_Lab, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Cols_v_Lab, 1, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Cols_Lab, 0, 2)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ID_Lab, 0, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ID_v_Lab, 1, 4)
        Me.TableLayoutPanel6.Controls.Add(Me.States_PrjStatus_Lab, 0, 18)
        Me.TableLayoutPanel6.Controls.Add(Me.States_PrjStatus_v_Lab, 1, 18)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Source_Lab, 0, 17)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Source_v_Lab, 1, 17)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarGA_Lab, 0, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarCT_Lab, 0, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarGA_v_Lab, 1, 15)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarCT_v_Lab, 1, 14)
        Me.TableLayoutPanel6.Controls.Add(Me.States_TarBL_Lab, 0, 16)
        Me.TableLayoutPanel6.Controls.Add(Me.States_MeterStatus_Lab, 0, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.States_MeterType_Lab, 0, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.States_MeterStatus_v_Lab, 1, 12)
        Me.TableLayoutPanel6.Controls.Add(Me.States_MeterType_v_Lab, 1, 11)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ContStatus_Lab, 0, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ContStatus_v_Lab, 1, 9)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ComPort_Lab, 0, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.States_ComPort_v_Lab, 1, 8)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Connection_Lab, 0, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.States_GamutCalibration_v_Lab, 1, 19)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Connection_v_Lab, 1, 7)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Rows_Lab, 0, 3)
        Me.TableLayoutPanel6.Controls.Add(Me.States_GamutCalibration_Lab, 0, 19)
        Me.TableLayoutPanel6.Controls.Add(Me.States_Rows_v_Lab, 1, 3)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(7, 41)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 22
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(211, 401)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'States_Model_v_Lab
        '
        Me.States_Model_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Model_v_Lab.AutoSize = True
        Me.States_Model_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Model_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Model_v_Lab.Location = New System.Drawing.Point(119, 101)
        Me.States_Model_v_Lab.Name = "States_Model_v_Lab"
        Me.States_Model_v_Lab.Size = New System.Drawing.Size(12, 18)
        Me.States_Model_v_Lab.TabIndex = 18
        Me.States_Model_v_Lab.Text = "-"
        Me.States_Model_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Model_Lab
        '
        Me.States_Model_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Model_Lab.AutoSize = True
        Me.States_Model_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Model_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Model_Lab.Location = New System.Drawing.Point(3, 101)
        Me.States_Model_Lab.Name = "States_Model_Lab"
        Me.States_Model_Lab.Size = New System.Drawing.Size(41, 18)
        Me.States_Model_Lab.TabIndex = 16
        Me.States_Model_Lab.Text = "Model"
        Me.States_Model_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarBL_v_Lab
        '
        Me.States_TarBL_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarBL_v_Lab.AutoSize = True
        Me.States_TarBL_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarBL_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarBL_v_Lab.Location = New System.Drawing.Point(119, 321)
        Me.States_TarBL_v_Lab.Name = "States_TarBL_v_Lab"
        Me.States_TarBL_v_Lab.Size = New System.Drawing.Size(35, 18)
        Me.States_TarBL_v_Lab.TabIndex = 15
        Me.States_TarBL_v_Lab.Text = "Auto"
        Me.States_TarBL_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_PrjName_Lab
        '
        Me.States_PrjName_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_PrjName_Lab.AutoSize = True
        Me.States_PrjName_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_PrjName_Lab.ForeColor = System.Drawing.Color.White
        Me.States_PrjName_Lab.Location = New System.Drawing.Point(3, 1)
        Me.States_PrjName_Lab.Name = "States_PrjName_Lab"
        Me.States_PrjName_Lab.Size = New System.Drawing.Size(79, 18)
        Me.States_PrjName_Lab.TabIndex = 3
        Me.States_PrjName_Lab.Text = "Project name"
        Me.States_PrjName_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_PrjName_v_Lab
        '
        Me.States_PrjName_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_PrjName_v_Lab.AutoEllipsis = True
        Me.States_PrjName_v_Lab.AutoSize = True
        Me.States_PrjName_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_PrjName_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_PrjName_v_Lab.Location = New System.Drawing.Point(119, 0)
        Me.States_PrjName_v_Lab.Name = "States_PrjName_v_Lab"
        Me.States_PrjName_v_Lab.Size = New System.Drawing.Size(85, 20)
        Me.States_PrjName_v_Lab.TabIndex = 4
        Me.States_PrjName_v_Lab.Text = "01234567890123456789"
        Me.States_PrjName_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TileEnable_v_Lab
        '
        Me.States_TileEnable_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TileEnable_v_Lab.AutoSize = True
        Me.States_TileEnable_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TileEnable_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TileEnable_v_Lab.Location = New System.Drawing.Point(119, 21)
        Me.States_TileEnable_v_Lab.Name = "States_TileEnable_v_Lab"
        Me.States_TileEnable_v_Lab.Size = New System.Drawing.Size(44, 18)
        Me.States_TileEnable_v_Lab.TabIndex = 6
        Me.States_TileEnable_v_Lab.Text = "Enable"
        Me.States_TileEnable_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.States_TileEnable_v_Lab.Visible = False
        '
        'States_TileEnable_Lab
        '
        Me.States_TileEnable_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TileEnable_Lab.AutoSize = True
        Me.States_TileEnable_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TileEnable_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TileEnable_Lab.Location = New System.Drawing.Point(3, 21)
        Me.States_TileEnable_Lab.Name = "States_TileEnable_Lab"
        Me.States_TileEnable_Lab.Size = New System.Drawing.Size(67, 18)
        Me.States_TileEnable_Lab.TabIndex = 5
        Me.States_TileEnable_Lab.Text = "Tile Matrix"
        Me.States_TileEnable_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.States_TileEnable_Lab.Visible = False
        '
        'States_Cols_v_Lab
        '
        Me.States_Cols_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Cols_v_Lab.AutoSize = True
        Me.States_Cols_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Cols_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Cols_v_Lab.Location = New System.Drawing.Point(119, 41)
        Me.States_Cols_v_Lab.Name = "States_Cols_v_Lab"
        Me.States_Cols_v_Lab.Size = New System.Drawing.Size(15, 18)
        Me.States_Cols_v_Lab.TabIndex = 10
        Me.States_Cols_v_Lab.Text = "2"
        Me.States_Cols_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Cols_Lab
        '
        Me.States_Cols_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Cols_Lab.AutoSize = True
        Me.States_Cols_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Cols_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Cols_Lab.Location = New System.Drawing.Point(3, 41)
        Me.States_Cols_Lab.Name = "States_Cols_Lab"
        Me.States_Cols_Lab.Size = New System.Drawing.Size(51, 18)
        Me.States_Cols_Lab.TabIndex = 9
        Me.States_Cols_Lab.Text = "Column"
        Me.States_Cols_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ID_Lab
        '
        Me.States_ID_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ID_Lab.AutoSize = True
        Me.States_ID_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ID_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ID_Lab.Location = New System.Drawing.Point(3, 81)
        Me.States_ID_Lab.Name = "States_ID_Lab"
        Me.States_ID_Lab.Size = New System.Drawing.Size(68, 18)
        Me.States_ID_Lab.TabIndex = 15
        Me.States_ID_Lab.Text = "Monitor ID"
        Me.States_ID_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ID_v_Lab
        '
        Me.States_ID_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ID_v_Lab.AutoSize = True
        Me.States_ID_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ID_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ID_v_Lab.Location = New System.Drawing.Point(119, 81)
        Me.States_ID_v_Lab.Name = "States_ID_v_Lab"
        Me.States_ID_v_Lab.Size = New System.Drawing.Size(15, 18)
        Me.States_ID_v_Lab.TabIndex = 16
        Me.States_ID_v_Lab.Text = "1"
        Me.States_ID_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_PrjStatus_Lab
        '
        Me.States_PrjStatus_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_PrjStatus_Lab.AutoSize = True
        Me.States_PrjStatus_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_PrjStatus_Lab.ForeColor = System.Drawing.Color.White
        Me.States_PrjStatus_Lab.Location = New System.Drawing.Point(3, 361)
        Me.States_PrjStatus_Lab.Name = "States_PrjStatus_Lab"
        Me.States_PrjStatus_Lab.Size = New System.Drawing.Size(82, 18)
        Me.States_PrjStatus_Lab.TabIndex = 15
        Me.States_PrjStatus_Lab.Text = "Project Status"
        Me.States_PrjStatus_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_PrjStatus_v_Lab
        '
        Me.States_PrjStatus_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_PrjStatus_v_Lab.AutoSize = True
        Me.States_PrjStatus_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_PrjStatus_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_PrjStatus_v_Lab.Location = New System.Drawing.Point(119, 360)
        Me.States_PrjStatus_v_Lab.Name = "States_PrjStatus_v_Lab"
        Me.States_PrjStatus_v_Lab.Size = New System.Drawing.Size(68, 20)
        Me.States_PrjStatus_v_Lab.TabIndex = 16
        Me.States_PrjStatus_v_Lab.Text = "Not Calibration"
        Me.States_PrjStatus_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Source_Lab
        '
        Me.States_Source_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Source_Lab.AutoSize = True
        Me.States_Source_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Source_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Source_Lab.Location = New System.Drawing.Point(3, 341)
        Me.States_Source_Lab.Name = "States_Source_Lab"
        Me.States_Source_Lab.Size = New System.Drawing.Size(80, 18)
        Me.States_Source_Lab.TabIndex = 13
        Me.States_Source_Lab.Text = "Video Source"
        Me.States_Source_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Source_v_Lab
        '
        Me.States_Source_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Source_v_Lab.AutoSize = True
        Me.States_Source_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Source_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Source_v_Lab.Location = New System.Drawing.Point(119, 341)
        Me.States_Source_v_Lab.Name = "States_Source_v_Lab"
        Me.States_Source_v_Lab.Size = New System.Drawing.Size(12, 18)
        Me.States_Source_v_Lab.TabIndex = 14
        Me.States_Source_v_Lab.Text = "-"
        Me.States_Source_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarGA_Lab
        '
        Me.States_TarGA_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarGA_Lab.AutoSize = True
        Me.States_TarGA_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarGA_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarGA_Lab.Location = New System.Drawing.Point(3, 301)
        Me.States_TarGA_Lab.Name = "States_TarGA_Lab"
        Me.States_TarGA_Lab.Size = New System.Drawing.Size(89, 18)
        Me.States_TarGA_Lab.TabIndex = 9
        Me.States_TarGA_Lab.Text = "Target Gamma"
        Me.States_TarGA_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarCT_Lab
        '
        Me.States_TarCT_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarCT_Lab.AutoSize = True
        Me.States_TarCT_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarCT_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarCT_Lab.Location = New System.Drawing.Point(3, 281)
        Me.States_TarCT_Lab.Name = "States_TarCT_Lab"
        Me.States_TarCT_Lab.Size = New System.Drawing.Size(64, 18)
        Me.States_TarCT_Lab.TabIndex = 7
        Me.States_TarCT_Lab.Text = "Target CT"
        Me.States_TarCT_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarGA_v_Lab
        '
        Me.States_TarGA_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarGA_v_Lab.AutoSize = True
        Me.States_TarGA_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarGA_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarGA_v_Lab.Location = New System.Drawing.Point(119, 301)
        Me.States_TarGA_v_Lab.Name = "States_TarGA_v_Lab"
        Me.States_TarGA_v_Lab.Size = New System.Drawing.Size(25, 18)
        Me.States_TarGA_v_Lab.TabIndex = 10
        Me.States_TarGA_v_Lab.Text = "2.2"
        Me.States_TarGA_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarCT_v_Lab
        '
        Me.States_TarCT_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarCT_v_Lab.AutoSize = True
        Me.States_TarCT_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarCT_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarCT_v_Lab.Location = New System.Drawing.Point(119, 281)
        Me.States_TarCT_v_Lab.Name = "States_TarCT_v_Lab"
        Me.States_TarCT_v_Lab.Size = New System.Drawing.Size(32, 18)
        Me.States_TarCT_v_Lab.TabIndex = 8
        Me.States_TarCT_v_Lab.Text = "D65"
        Me.States_TarCT_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_TarBL_Lab
        '
        Me.States_TarBL_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_TarBL_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_TarBL_Lab.ForeColor = System.Drawing.Color.White
        Me.States_TarBL_Lab.Location = New System.Drawing.Point(3, 321)
        Me.States_TarBL_Lab.Name = "States_TarBL_Lab"
        Me.States_TarBL_Lab.Size = New System.Drawing.Size(106, 18)
        Me.States_TarBL_Lab.TabIndex = 17
        Me.States_TarBL_Lab.Text = "Target Brightness"
        Me.States_TarBL_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_MeterStatus_Lab
        '
        Me.States_MeterStatus_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_MeterStatus_Lab.AutoSize = True
        Me.States_MeterStatus_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_MeterStatus_Lab.ForeColor = System.Drawing.Color.White
        Me.States_MeterStatus_Lab.Location = New System.Drawing.Point(3, 241)
        Me.States_MeterStatus_Lab.Name = "States_MeterStatus_Lab"
        Me.States_MeterStatus_Lab.Size = New System.Drawing.Size(75, 18)
        Me.States_MeterStatus_Lab.TabIndex = 11
        Me.States_MeterStatus_Lab.Text = "Meter Status"
        Me.States_MeterStatus_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_MeterType_Lab
        '
        Me.States_MeterType_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_MeterType_Lab.AutoSize = True
        Me.States_MeterType_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_MeterType_Lab.ForeColor = System.Drawing.Color.White
        Me.States_MeterType_Lab.Location = New System.Drawing.Point(3, 221)
        Me.States_MeterType_Lab.Name = "States_MeterType_Lab"
        Me.States_MeterType_Lab.Size = New System.Drawing.Size(70, 18)
        Me.States_MeterType_Lab.TabIndex = 3
        Me.States_MeterType_Lab.Text = "Meter Type"
        Me.States_MeterType_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_MeterStatus_v_Lab
        '
        Me.States_MeterStatus_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_MeterStatus_v_Lab.AutoSize = True
        Me.States_MeterStatus_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_MeterStatus_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_MeterStatus_v_Lab.Location = New System.Drawing.Point(119, 241)
        Me.States_MeterStatus_v_Lab.Name = "States_MeterStatus_v_Lab"
        Me.States_MeterStatus_v_Lab.Size = New System.Drawing.Size(12, 18)
        Me.States_MeterStatus_v_Lab.TabIndex = 12
        Me.States_MeterStatus_v_Lab.Text = "-"
        Me.States_MeterStatus_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_MeterType_v_Lab
        '
        Me.States_MeterType_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_MeterType_v_Lab.AutoSize = True
        Me.States_MeterType_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_MeterType_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_MeterType_v_Lab.Location = New System.Drawing.Point(119, 221)
        Me.States_MeterType_v_Lab.Name = "States_MeterType_v_Lab"
        Me.States_MeterType_v_Lab.Size = New System.Drawing.Size(35, 18)
        Me.States_MeterType_v_Lab.TabIndex = 4
        Me.States_MeterType_v_Lab.Text = "i1D3"
        Me.States_MeterType_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ContStatus_Lab
        '
        Me.States_ContStatus_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ContStatus_Lab.AutoSize = True
        Me.States_ContStatus_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ContStatus_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ContStatus_Lab.Location = New System.Drawing.Point(3, 181)
        Me.States_ContStatus_Lab.Name = "States_ContStatus_Lab"
        Me.States_ContStatus_Lab.Size = New System.Drawing.Size(90, 18)
        Me.States_ContStatus_Lab.TabIndex = 5
        Me.States_ContStatus_Lab.Text = "Connect Status"
        Me.States_ContStatus_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ContStatus_v_Lab
        '
        Me.States_ContStatus_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ContStatus_v_Lab.AutoSize = True
        Me.States_ContStatus_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ContStatus_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ContStatus_v_Lab.Location = New System.Drawing.Point(119, 181)
        Me.States_ContStatus_v_Lab.Name = "States_ContStatus_v_Lab"
        Me.States_ContStatus_v_Lab.Size = New System.Drawing.Size(12, 18)
        Me.States_ContStatus_v_Lab.TabIndex = 6
        Me.States_ContStatus_v_Lab.Text = "-"
        Me.States_ContStatus_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ComPort_Lab
        '
        Me.States_ComPort_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ComPort_Lab.AutoSize = True
        Me.States_ComPort_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ComPort_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ComPort_Lab.Location = New System.Drawing.Point(3, 161)
        Me.States_ComPort_Lab.Name = "States_ComPort_Lab"
        Me.States_ComPort_Lab.Size = New System.Drawing.Size(57, 18)
        Me.States_ComPort_Lab.TabIndex = 13
        Me.States_ComPort_Lab.Text = "ComPort"
        Me.States_ComPort_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_ComPort_v_Lab
        '
        Me.States_ComPort_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_ComPort_v_Lab.AutoSize = True
        Me.States_ComPort_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_ComPort_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_ComPort_v_Lab.Location = New System.Drawing.Point(119, 161)
        Me.States_ComPort_v_Lab.Name = "States_ComPort_v_Lab"
        Me.States_ComPort_v_Lab.Size = New System.Drawing.Size(12, 18)
        Me.States_ComPort_v_Lab.TabIndex = 14
        Me.States_ComPort_v_Lab.Text = "-"
        Me.States_ComPort_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Connection_Lab
        '
        Me.States_Connection_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Connection_Lab.AutoSize = True
        Me.States_Connection_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Connection_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Connection_Lab.Location = New System.Drawing.Point(3, 141)
        Me.States_Connection_Lab.Name = "States_Connection_Lab"
        Me.States_Connection_Lab.Size = New System.Drawing.Size(71, 18)
        Me.States_Connection_Lab.TabIndex = 11
        Me.States_Connection_Lab.Text = "Connection"
        Me.States_Connection_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_GamutCalibration_v_Lab
        '
        Me.States_GamutCalibration_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_GamutCalibration_v_Lab.AutoSize = True
        Me.States_GamutCalibration_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_GamutCalibration_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_GamutCalibration_v_Lab.Location = New System.Drawing.Point(119, 381)
        Me.States_GamutCalibration_v_Lab.Name = "States_GamutCalibration_v_Lab"
        Me.States_GamutCalibration_v_Lab.Size = New System.Drawing.Size(48, 18)
        Me.States_GamutCalibration_v_Lab.TabIndex = 20
        Me.States_GamutCalibration_v_Lab.Text = "Disable"
        Me.States_GamutCalibration_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Connection_v_Lab
        '
        Me.States_Connection_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Connection_v_Lab.AutoSize = True
        Me.States_Connection_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Connection_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Connection_v_Lab.Location = New System.Drawing.Point(119, 141)
        Me.States_Connection_v_Lab.Name = "States_Connection_v_Lab"
        Me.States_Connection_v_Lab.Size = New System.Drawing.Size(56, 18)
        Me.States_Connection_v_Lab.TabIndex = 12
        Me.States_Connection_v_Lab.Text = "RS-232C"
        Me.States_Connection_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Rows_Lab
        '
        Me.States_Rows_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Rows_Lab.AutoSize = True
        Me.States_Rows_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Rows_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Rows_Lab.Location = New System.Drawing.Point(3, 61)
        Me.States_Rows_Lab.Name = "States_Rows_Lab"
        Me.States_Rows_Lab.Size = New System.Drawing.Size(32, 18)
        Me.States_Rows_Lab.TabIndex = 7
        Me.States_Rows_Lab.Text = "Row"
        Me.States_Rows_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_GamutCalibration_Lab
        '
        Me.States_GamutCalibration_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_GamutCalibration_Lab.AutoSize = True
        Me.States_GamutCalibration_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_GamutCalibration_Lab.ForeColor = System.Drawing.Color.White
        Me.States_GamutCalibration_Lab.Location = New System.Drawing.Point(3, 381)
        Me.States_GamutCalibration_Lab.Name = "States_GamutCalibration_Lab"
        Me.States_GamutCalibration_Lab.Size = New System.Drawing.Size(105, 18)
        Me.States_GamutCalibration_Lab.TabIndex = 19
        Me.States_GamutCalibration_Lab.Text = "GamutCalibration"
        Me.States_GamutCalibration_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'States_Rows_v_Lab
        '
        Me.States_Rows_v_Lab.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.States_Rows_v_Lab.AutoSize = True
        Me.States_Rows_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.States_Rows_v_Lab.ForeColor = System.Drawing.Color.White
        Me.States_Rows_v_Lab.Location = New System.Drawing.Point(119, 61)
        Me.States_Rows_v_Lab.Name = "States_Rows_v_Lab"
        Me.States_Rows_v_Lab.Size = New System.Drawing.Size(15, 18)
        Me.States_Rows_v_Lab.TabIndex = 8
        Me.States_Rows_v_Lab.Text = "3"
        Me.States_Rows_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Status_DivLine3
        '
        Me.PictureBox_Status_DivLine3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Status_DivLine3.BackgroundImage = My.Resources.Resources.status_div_line
        Me.PictureBox_Status_DivLine3.Location = New System.Drawing.Point(9, 310)
        Me.PictureBox_Status_DivLine3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Status_DivLine3.Name = "PictureBox_Status_DivLine3"
        Me.PictureBox_Status_DivLine3.Size = New System.Drawing.Size(209, 2)
        Me.PictureBox_Status_DivLine3.TabIndex = 10
        Me.PictureBox_Status_DivLine3.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 2)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(69, 13)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "Project name"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label22.Location = New System.Drawing.Point(97, 2)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Venus"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label23.Location = New System.Drawing.Point(97, 34)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 13)
        Me.Label23.TabIndex = 6
        Me.Label23.Text = "Enable"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 34)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(60, 13)
        Me.Label24.TabIndex = 5
        Me.Label24.Text = "Tile Matrix"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label25.Location = New System.Drawing.Point(5, 66)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(30, 13)
        Me.Label25.TabIndex = 7
        Me.Label25.Text = "Row"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label26.Location = New System.Drawing.Point(97, 66)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(13, 13)
        Me.Label26.TabIndex = 8
        Me.Label26.Text = "3"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label27.Location = New System.Drawing.Point(5, 98)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 9
        Me.Label27.Text = "Column"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label28.Location = New System.Drawing.Point(97, 98)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(13, 13)
        Me.Label28.TabIndex = 10
        Me.Label28.Text = "2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label29.Location = New System.Drawing.Point(5, 130)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "Connection"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label30.Location = New System.Drawing.Point(97, 130)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(40, 13)
        Me.Label30.TabIndex = 12
        Me.Label30.Text = "RS232"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label31.Location = New System.Drawing.Point(5, 162)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(51, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "ComPort"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label32.Location = New System.Drawing.Point(97, 162)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(13, 13)
        Me.Label32.TabIndex = 14
        Me.Label32.Text = "1"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label33.Location = New System.Drawing.Point(5, 194)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(62, 13)
        Me.Label33.TabIndex = 15
        Me.Label33.Text = "Monitor ID"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("PMingLiU", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label34.Location = New System.Drawing.Point(97, 194)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(13, 13)
        Me.Label34.TabIndex = 16
        Me.Label34.Text = "1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel8)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel9)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel10)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel11)
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel12)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(697, 460)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "View"
        '
        'FlowLayoutPanel7
        '
        Me.FlowLayoutPanel7.BackColor = System.Drawing.Color.Yellow
        Me.FlowLayoutPanel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel7.Controls.Add(Me.TextBox1)
        Me.FlowLayoutPanel7.Location = New System.Drawing.Point(487, 64)
        Me.FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        Me.FlowLayoutPanel7.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel7.TabIndex = 26
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Yellow
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(117, 60)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Monitor 03" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Calibrated"
        '
        'FlowLayoutPanel8
        '
        Me.FlowLayoutPanel8.BackColor = System.Drawing.Color.Yellow
        Me.FlowLayoutPanel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel8.Controls.Add(Me.TextBox2)
        Me.FlowLayoutPanel8.Location = New System.Drawing.Point(286, 261)
        Me.FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        Me.FlowLayoutPanel8.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel8.TabIndex = 28
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Yellow
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(3, 3)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(117, 60)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Text = "Monitor 05" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Calibrated"
        '
        'FlowLayoutPanel9
        '
        Me.FlowLayoutPanel9.BackColor = System.Drawing.Color.Red
        Me.FlowLayoutPanel9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel9.Controls.Add(Me.TextBox3)
        Me.FlowLayoutPanel9.Location = New System.Drawing.Point(487, 261)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.FlowLayoutPanel9.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel9.TabIndex = 29
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Red
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(3, 3)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(117, 60)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Text = "Monitor 06" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Calibration"
        '
        'FlowLayoutPanel10
        '
        Me.FlowLayoutPanel10.BackColor = System.Drawing.Color.Yellow
        Me.FlowLayoutPanel10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel10.Controls.Add(Me.TextBox4)
        Me.FlowLayoutPanel10.Location = New System.Drawing.Point(79, 261)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.FlowLayoutPanel10.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel10.TabIndex = 27
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Yellow
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(3, 3)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(117, 60)
        Me.TextBox4.TabIndex = 0
        Me.TextBox4.Text = "Monitor 04" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Calibrated"
        '
        'FlowLayoutPanel11
        '
        Me.FlowLayoutPanel11.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel11.Controls.Add(Me.TextBox5)
        Me.FlowLayoutPanel11.Location = New System.Drawing.Point(79, 64)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.FlowLayoutPanel11.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel11.TabIndex = 24
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(3, 3)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(117, 60)
        Me.TextBox5.TabIndex = 0
        Me.TextBox5.Text = "Monitor 01" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Calibration"
        '
        'FlowLayoutPanel12
        '
        Me.FlowLayoutPanel12.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel12.Controls.Add(Me.TextBox6)
        Me.FlowLayoutPanel12.Location = New System.Drawing.Point(286, 64)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.FlowLayoutPanel12.Size = New System.Drawing.Size(130, 136)
        Me.FlowLayoutPanel12.TabIndex = 25
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Location = New System.Drawing.Point(3, 3)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(117, 60)
        Me.TextBox6.TabIndex = 0
        Me.TextBox6.Text = "Monitor 02" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Not Calibration"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button3, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Button4, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(10, 6)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(112, 461)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button3.Location = New System.Drawing.Point(3, 53)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(106, 44)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Calibration All"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Button4.Location = New System.Drawing.Point(3, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(106, 44)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Calibration Single"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'NewProjectToolStripMenuItem
        '
        Me.NewProjectToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.NewProjectToolStripMenuItem.Name = "NewProjectToolStripMenuItem"
        Me.NewProjectToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NewProjectToolStripMenuItem.Text = "New Project"
        '
        'SaveProjectToolStripMenuItem
        '
        Me.SaveProjectToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.SaveProjectToolStripMenuItem.Name = "SaveProjectToolStripMenuItem"
        Me.SaveProjectToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveProjectToolStripMenuItem.Text = "Open Project"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(149, 6)
        '
        'SaveProjectToolStripMenuItem1
        '
        Me.SaveProjectToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.SaveProjectToolStripMenuItem1.Name = "SaveProjectToolStripMenuItem1"
        Me.SaveProjectToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.SaveProjectToolStripMenuItem1.Text = "Save "
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.SaveAsToolStripMenuItem1.Text = "Save as..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("PMingLiU", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolsToolStripMenuItem.Font = New System.Drawing.Font("Gill Sans MT", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolsToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ToolsToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"

    End Sub
End Class
