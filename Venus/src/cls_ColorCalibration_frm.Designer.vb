<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cls_ColorCalibration_frm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CF_MonitorID_Lab = New System.Windows.Forms.Label()
        Me.CF_MonitorID_v_Lab = New System.Windows.Forms.Label()
        Me.CF_CalStatus_Lab = New System.Windows.Forms.Label()
        Me.CF_Initial_Lab = New System.Windows.Forms.Label()
        Me.CF_Prepare_Lab = New System.Windows.Forms.Label()
        Me.CF_Measure_Lab = New System.Windows.Forms.Label()
        Me.CF_ProduceLUT_Lab = New System.Windows.Forms.Label()
        Me.CF_WriteLUT_Lab = New System.Windows.Forms.Label()
        Me.CF_AdjustBL_Lab = New System.Windows.Forms.Label()
        Me.CF_AdjustLUT_Lab = New System.Windows.Forms.Label()
        Me.CF_AdjustGamut_Lab = New System.Windows.Forms.Label()
        Me.CF_Finish_Lab = New System.Windows.Forms.Label()
        Me.CF_Status_Lab = New System.Windows.Forms.Label()
        Me.CF_RawData_Lab = New System.Windows.Forms.Label()
        Me.CF_RawData_DataGridView = New System.Windows.Forms.DataGridView()
        Me.CF_Level_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_sx_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_sy_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_Lv_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_X_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_Y_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CF_Z_Col = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label_fakeButton_CF_Run = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CF_Cancel = New System.Windows.Forms.Label()
        Me.Cal_Timer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.CF_RawData_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CF_MonitorID_Lab
        '
        Me.CF_MonitorID_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_MonitorID_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_MonitorID_Lab.Location = New System.Drawing.Point(20, 15)
        Me.CF_MonitorID_Lab.Name = "CF_MonitorID_Lab"
        Me.CF_MonitorID_Lab.Size = New System.Drawing.Size(150, 26)
        Me.CF_MonitorID_Lab.TabIndex = 1
        Me.CF_MonitorID_Lab.Text = "Monitor ID :"
        Me.CF_MonitorID_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CF_MonitorID_v_Lab
        '
        Me.CF_MonitorID_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_MonitorID_v_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_MonitorID_v_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_MonitorID_v_Lab.Location = New System.Drawing.Point(170, 15)
        Me.CF_MonitorID_v_Lab.Name = "CF_MonitorID_v_Lab"
        Me.CF_MonitorID_v_Lab.Size = New System.Drawing.Size(80, 26)
        Me.CF_MonitorID_v_Lab.TabIndex = 2
        Me.CF_MonitorID_v_Lab.Text = "000"
        Me.CF_MonitorID_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_CalStatus_Lab
        '
        Me.CF_CalStatus_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_CalStatus_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_CalStatus_Lab.Location = New System.Drawing.Point(20, 50)
        Me.CF_CalStatus_Lab.Name = "CF_CalStatus_Lab"
        Me.CF_CalStatus_Lab.Size = New System.Drawing.Size(400, 26)
        Me.CF_CalStatus_Lab.TabIndex = 3
        Me.CF_CalStatus_Lab.Text = "Calibration status"
        Me.CF_CalStatus_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CF_Initial_Lab
        '
        Me.CF_Initial_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_Initial_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_Initial_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_Initial_Lab.Location = New System.Drawing.Point(20, 80)
        Me.CF_Initial_Lab.Name = "CF_Initial_Lab"
        Me.CF_Initial_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_Initial_Lab.TabIndex = 4
        Me.CF_Initial_Lab.Text = "Initial"
        Me.CF_Initial_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_Prepare_Lab
        '
        Me.CF_Prepare_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_Prepare_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_Prepare_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_Prepare_Lab.Location = New System.Drawing.Point(104, 80)
        Me.CF_Prepare_Lab.Name = "CF_Prepare_Lab"
        Me.CF_Prepare_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_Prepare_Lab.TabIndex = 5
        Me.CF_Prepare_Lab.Text = "Track"
        Me.CF_Prepare_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_Measure_Lab
        '
        Me.CF_Measure_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_Measure_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_Measure_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_Measure_Lab.Location = New System.Drawing.Point(188, 80)
        Me.CF_Measure_Lab.Name = "CF_Measure_Lab"
        Me.CF_Measure_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_Measure_Lab.TabIndex = 6
        Me.CF_Measure_Lab.Text = "Measure"
        Me.CF_Measure_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_ProduceLUT_Lab
        '
        Me.CF_ProduceLUT_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_ProduceLUT_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_ProduceLUT_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_ProduceLUT_Lab.Location = New System.Drawing.Point(272, 80)
        Me.CF_ProduceLUT_Lab.Name = "CF_ProduceLUT_Lab"
        Me.CF_ProduceLUT_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_ProduceLUT_Lab.TabIndex = 7
        Me.CF_ProduceLUT_Lab.Text = "Produce"
        Me.CF_ProduceLUT_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_WriteLUT_Lab
        '
        Me.CF_WriteLUT_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_WriteLUT_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_WriteLUT_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_WriteLUT_Lab.Location = New System.Drawing.Point(356, 80)
        Me.CF_WriteLUT_Lab.Name = "CF_WriteLUT_Lab"
        Me.CF_WriteLUT_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_WriteLUT_Lab.TabIndex = 8
        Me.CF_WriteLUT_Lab.Text = "Write"
        Me.CF_WriteLUT_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_AdjustBL_Lab
        '
        Me.CF_AdjustBL_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_AdjustBL_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_AdjustBL_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_AdjustBL_Lab.Location = New System.Drawing.Point(440, 80)
        Me.CF_AdjustBL_Lab.Name = "CF_AdjustBL_Lab"
        Me.CF_AdjustBL_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_AdjustBL_Lab.TabIndex = 9
        Me.CF_AdjustBL_Lab.Text = "Adjust"
        Me.CF_AdjustBL_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_AdjustLUT_Lab
        '
        Me.CF_AdjustLUT_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_AdjustLUT_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_AdjustLUT_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_AdjustLUT_Lab.Location = New System.Drawing.Point(524, 80)
        Me.CF_AdjustLUT_Lab.Name = "CF_AdjustLUT_Lab"
        Me.CF_AdjustLUT_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_AdjustLUT_Lab.TabIndex = 10
        Me.CF_AdjustLUT_Lab.Text = "Fine tune"
        Me.CF_AdjustLUT_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_AdjustGamut_Lab
        '
        Me.CF_AdjustGamut_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_AdjustGamut_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_AdjustGamut_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_AdjustGamut_Lab.Location = New System.Drawing.Point(608, 80)
        Me.CF_AdjustGamut_Lab.Name = "CF_AdjustGamut_Lab"
        Me.CF_AdjustGamut_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_AdjustGamut_Lab.TabIndex = 11
        Me.CF_AdjustGamut_Lab.Text = "Gamut"
        Me.CF_AdjustGamut_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_Finish_Lab
        '
        Me.CF_Finish_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_Finish_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_Finish_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_Finish_Lab.Location = New System.Drawing.Point(692, 80)
        Me.CF_Finish_Lab.Name = "CF_Finish_Lab"
        Me.CF_Finish_Lab.Size = New System.Drawing.Size(80, 40)
        Me.CF_Finish_Lab.TabIndex = 12
        Me.CF_Finish_Lab.Text = "Result"
        Me.CF_Finish_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CF_Status_Lab
        '
        Me.CF_Status_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_Status_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_Status_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_Status_Lab.Location = New System.Drawing.Point(20, 130)
        Me.CF_Status_Lab.Name = "CF_Status_Lab"
        Me.CF_Status_Lab.Size = New System.Drawing.Size(752, 26)
        Me.CF_Status_Lab.TabIndex = 13
        Me.CF_Status_Lab.Text = ""
        Me.CF_Status_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CF_RawData_Lab
        '
        Me.CF_RawData_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_RawData_Lab.ForeColor = System.Drawing.Color.White
        Me.CF_RawData_Lab.Location = New System.Drawing.Point(20, 165)
        Me.CF_RawData_Lab.Name = "CF_RawData_Lab"
        Me.CF_RawData_Lab.Size = New System.Drawing.Size(400, 26)
        Me.CF_RawData_Lab.TabIndex = 14
        Me.CF_RawData_Lab.Text = "Raw data"
        Me.CF_RawData_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CF_RawData_DataGridView
        '
        Me.CF_RawData_DataGridView.AllowUserToAddRows = False
        Me.CF_RawData_DataGridView.AllowUserToDeleteRows = False
        Me.CF_RawData_DataGridView.AllowUserToResizeRows = False
        Me.CF_RawData_DataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.CF_RawData_DataGridView.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.CF_RawData_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.CF_RawData_DataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CF_Level_Col, Me.CF_sx_Col, Me.CF_sy_Col, Me.CF_Lv_Col, Me.CF_X_Col, Me.CF_Y_Col, Me.CF_Z_Col})
        Me.CF_RawData_DataGridView.Font = New System.Drawing.Font("Gill Sans MT", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CF_RawData_DataGridView.Location = New System.Drawing.Point(20, 195)
        Me.CF_RawData_DataGridView.MultiSelect = False
        Me.CF_RawData_DataGridView.Name = "CF_RawData_DataGridView"
        Me.CF_RawData_DataGridView.ReadOnly = True
        Me.CF_RawData_DataGridView.RowHeadersVisible = False
        Me.CF_RawData_DataGridView.RowTemplate.Height = 24
        Me.CF_RawData_DataGridView.Size = New System.Drawing.Size(752, 300)
        Me.CF_RawData_DataGridView.TabIndex = 15
        '
        'CF_Level_Col
        '
        Me.CF_Level_Col.HeaderText = "Level"
        Me.CF_Level_Col.Name = "CF_Level_Col"
        Me.CF_Level_Col.ReadOnly = True
        Me.CF_Level_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_sx_Col
        '
        Me.CF_sx_Col.HeaderText = "x"
        Me.CF_sx_Col.Name = "CF_sx_Col"
        Me.CF_sx_Col.ReadOnly = True
        Me.CF_sx_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_sy_Col
        '
        Me.CF_sy_Col.HeaderText = "y"
        Me.CF_sy_Col.Name = "CF_sy_Col"
        Me.CF_sy_Col.ReadOnly = True
        Me.CF_sy_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_Lv_Col
        '
        Me.CF_Lv_Col.HeaderText = "Lv"
        Me.CF_Lv_Col.Name = "CF_Lv_Col"
        Me.CF_Lv_Col.ReadOnly = True
        Me.CF_Lv_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_X_Col
        '
        Me.CF_X_Col.HeaderText = "X"
        Me.CF_X_Col.Name = "CF_X_Col"
        Me.CF_X_Col.ReadOnly = True
        Me.CF_X_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_Y_Col
        '
        Me.CF_Y_Col.HeaderText = "Y"
        Me.CF_Y_Col.Name = "CF_Y_Col"
        Me.CF_Y_Col.ReadOnly = True
        Me.CF_Y_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CF_Z_Col
        '
        Me.CF_Z_Col.HeaderText = "Z"
        Me.CF_Z_Col.Name = "CF_Z_Col"
        Me.CF_Z_Col.ReadOnly = True
        Me.CF_Z_Col.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Label_fakeButton_CF_Run
        '
        Me.Label_fakeButton_CF_Run.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CF_Run.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CF_Run.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CF_Run.Location = New System.Drawing.Point(552, 510)
        Me.Label_fakeButton_CF_Run.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CF_Run.Name = "Label_fakeButton_CF_Run"
        Me.Label_fakeButton_CF_Run.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CF_Run.TabIndex = 16
        Me.Label_fakeButton_CF_Run.Text = "Run"
        Me.Label_fakeButton_CF_Run.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CF_Run.UseCompatibleTextRendering = True
        '
        'Label_fakeButton_CF_Cancel
        '
        Me.Label_fakeButton_CF_Cancel.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CF_Cancel.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CF_Cancel.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CF_Cancel.Location = New System.Drawing.Point(672, 510)
        Me.Label_fakeButton_CF_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CF_Cancel.Name = "Label_fakeButton_CF_Cancel"
        Me.Label_fakeButton_CF_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CF_Cancel.TabIndex = 17
        Me.Label_fakeButton_CF_Cancel.Text = "Cancel"
        Me.Label_fakeButton_CF_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CF_Cancel.UseCompatibleTextRendering = True
        '
        'Cal_Timer
        '
        Me.Cal_Timer.Interval = 250
        '
        'cls_ColorCalibration_frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(792, 555)
        Me.Controls.Add(Me.Label_fakeButton_CF_Cancel)
        Me.Controls.Add(Me.Label_fakeButton_CF_Run)
        Me.Controls.Add(Me.CF_RawData_DataGridView)
        Me.Controls.Add(Me.CF_RawData_Lab)
        Me.Controls.Add(Me.CF_Status_Lab)
        Me.Controls.Add(Me.CF_Finish_Lab)
        Me.Controls.Add(Me.CF_AdjustGamut_Lab)
        Me.Controls.Add(Me.CF_AdjustLUT_Lab)
        Me.Controls.Add(Me.CF_AdjustBL_Lab)
        Me.Controls.Add(Me.CF_WriteLUT_Lab)
        Me.Controls.Add(Me.CF_ProduceLUT_Lab)
        Me.Controls.Add(Me.CF_Measure_Lab)
        Me.Controls.Add(Me.CF_Prepare_Lab)
        Me.Controls.Add(Me.CF_Initial_Lab)
        Me.Controls.Add(Me.CF_CalStatus_Lab)
        Me.Controls.Add(Me.CF_MonitorID_v_Lab)
        Me.Controls.Add(Me.CF_MonitorID_Lab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cls_ColorCalibration_frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calibration"
        CType(Me.CF_RawData_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CF_MonitorID_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_MonitorID_v_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_CalStatus_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_Initial_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_Prepare_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_Measure_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_ProduceLUT_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_WriteLUT_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_AdjustBL_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_AdjustLUT_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_AdjustGamut_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_Finish_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_Status_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_RawData_Lab As System.Windows.Forms.Label
    Friend WithEvents CF_RawData_DataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents CF_Level_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_sx_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_sy_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_Lv_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_X_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_Y_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CF_Z_Col As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label_fakeButton_CF_Run As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_CF_Cancel As System.Windows.Forms.Label
    Friend WithEvents Cal_Timer As System.Windows.Forms.Timer
End Class
