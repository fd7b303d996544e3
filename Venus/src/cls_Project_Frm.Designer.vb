<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cls_Project_Frm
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
        Me.PJ_Name_Lab = New System.Windows.Forms.Label()
        Me.PJ_Name_TextBox = New System.Windows.Forms.TextBox()
        Me.PJ_TileMatrix_Lab = New System.Windows.Forms.Label()
        Me.PJ_Row_Lab = New System.Windows.Forms.Label()
        Me.PJ_Row_NumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PJ_Column_Lab = New System.Windows.Forms.Label()
        Me.PJ_Column_NumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PJ_TargetCT_Lab = New System.Windows.Forms.Label()
        Me.PJ_TargetCT_ComboBox = New System.Windows.Forms.ComboBox()
        Me.PJ_TargetGamma_Lab = New System.Windows.Forms.Label()
        Me.PJ_TargetGamma_ComboBox = New System.Windows.Forms.ComboBox()
        Me.PJ_TargetBL_Lab = New System.Windows.Forms.Label()
        Me.PJ_TargetBL_ComboBox = New System.Windows.Forms.ComboBox()
        Me.PJ_GamutCal_Lab = New System.Windows.Forms.Label()
        Me.PJ_GamutCal_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label_fakeButton_PJ_OK = New System.Windows.Forms.Label()
        Me.Label_fakeButton_PJ_Cancel = New System.Windows.Forms.Label()
        CType(Me.PJ_Row_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PJ_Column_NumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PJ_Name_Lab
        '
        Me.PJ_Name_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Name_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_Name_Lab.Location = New System.Drawing.Point(20, 20)
        Me.PJ_Name_Lab.Name = "PJ_Name_Lab"
        Me.PJ_Name_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_Name_Lab.TabIndex = 1
        Me.PJ_Name_Lab.Text = "Project name"
        Me.PJ_Name_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_Name_TextBox
        '
        Me.PJ_Name_TextBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Name_TextBox.Location = New System.Drawing.Point(210, 20)
        Me.PJ_Name_TextBox.Name = "PJ_Name_TextBox"
        Me.PJ_Name_TextBox.Size = New System.Drawing.Size(160, 26)
        Me.PJ_Name_TextBox.TabIndex = 2
        '
        'PJ_TileMatrix_Lab
        '
        Me.PJ_TileMatrix_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TileMatrix_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_TileMatrix_Lab.Location = New System.Drawing.Point(20, 56)
        Me.PJ_TileMatrix_Lab.Name = "PJ_TileMatrix_Lab"
        Me.PJ_TileMatrix_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_TileMatrix_Lab.TabIndex = 3
        Me.PJ_TileMatrix_Lab.Text = "Tile matrix"
        Me.PJ_TileMatrix_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_Row_Lab
        '
        Me.PJ_Row_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Row_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_Row_Lab.Location = New System.Drawing.Point(40, 86)
        Me.PJ_Row_Lab.Name = "PJ_Row_Lab"
        Me.PJ_Row_Lab.Size = New System.Drawing.Size(160, 26)
        Me.PJ_Row_Lab.TabIndex = 4
        Me.PJ_Row_Lab.Text = "Row"
        Me.PJ_Row_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_Row_NumericUpDown
        '
        Me.PJ_Row_NumericUpDown.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Row_NumericUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PJ_Row_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PJ_Row_NumericUpDown.Location = New System.Drawing.Point(210, 86)
        Me.PJ_Row_NumericUpDown.Name = "PJ_Row_NumericUpDown"
        Me.PJ_Row_NumericUpDown.Size = New System.Drawing.Size(80, 26)
        Me.PJ_Row_NumericUpDown.TabIndex = 5
        Me.PJ_Row_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PJ_Column_Lab
        '
        Me.PJ_Column_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Column_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_Column_Lab.Location = New System.Drawing.Point(40, 118)
        Me.PJ_Column_Lab.Name = "PJ_Column_Lab"
        Me.PJ_Column_Lab.Size = New System.Drawing.Size(160, 26)
        Me.PJ_Column_Lab.TabIndex = 6
        Me.PJ_Column_Lab.Text = "Column"
        Me.PJ_Column_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_Column_NumericUpDown
        '
        Me.PJ_Column_NumericUpDown.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_Column_NumericUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.PJ_Column_NumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PJ_Column_NumericUpDown.Location = New System.Drawing.Point(210, 118)
        Me.PJ_Column_NumericUpDown.Name = "PJ_Column_NumericUpDown"
        Me.PJ_Column_NumericUpDown.Size = New System.Drawing.Size(80, 26)
        Me.PJ_Column_NumericUpDown.TabIndex = 7
        Me.PJ_Column_NumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PJ_TargetCT_Lab
        '
        Me.PJ_TargetCT_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetCT_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_TargetCT_Lab.Location = New System.Drawing.Point(20, 154)
        Me.PJ_TargetCT_Lab.Name = "PJ_TargetCT_Lab"
        Me.PJ_TargetCT_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_TargetCT_Lab.TabIndex = 8
        Me.PJ_TargetCT_Lab.Text = "Target CT"
        Me.PJ_TargetCT_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_TargetCT_ComboBox
        '
        Me.PJ_TargetCT_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetCT_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PJ_TargetCT_ComboBox.Items.AddRange(New Object() {"6500", "9300", "11000"})
        Me.PJ_TargetCT_ComboBox.FormattingEnabled = True
        Me.PJ_TargetCT_ComboBox.Location = New System.Drawing.Point(210, 154)
        Me.PJ_TargetCT_ComboBox.Name = "PJ_TargetCT_ComboBox"
        Me.PJ_TargetCT_ComboBox.Size = New System.Drawing.Size(160, 28)
        Me.PJ_TargetCT_ComboBox.TabIndex = 9
        '
        'PJ_TargetGamma_Lab
        '
        Me.PJ_TargetGamma_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetGamma_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_TargetGamma_Lab.Location = New System.Drawing.Point(20, 190)
        Me.PJ_TargetGamma_Lab.Name = "PJ_TargetGamma_Lab"
        Me.PJ_TargetGamma_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_TargetGamma_Lab.TabIndex = 10
        Me.PJ_TargetGamma_Lab.Text = "Target gamma"
        Me.PJ_TargetGamma_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_TargetGamma_ComboBox
        '
        Me.PJ_TargetGamma_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetGamma_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PJ_TargetGamma_ComboBox.Items.AddRange(New Object() {"1.8", "2.0", "2.2", "2.4", "2.6"})
        Me.PJ_TargetGamma_ComboBox.FormattingEnabled = True
        Me.PJ_TargetGamma_ComboBox.Location = New System.Drawing.Point(210, 190)
        Me.PJ_TargetGamma_ComboBox.Name = "PJ_TargetGamma_ComboBox"
        Me.PJ_TargetGamma_ComboBox.Size = New System.Drawing.Size(160, 28)
        Me.PJ_TargetGamma_ComboBox.TabIndex = 11
        '
        'PJ_TargetBL_Lab
        '
        Me.PJ_TargetBL_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetBL_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_TargetBL_Lab.Location = New System.Drawing.Point(20, 226)
        Me.PJ_TargetBL_Lab.Name = "PJ_TargetBL_Lab"
        Me.PJ_TargetBL_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_TargetBL_Lab.TabIndex = 12
        Me.PJ_TargetBL_Lab.Text = "Target backlight"
        Me.PJ_TargetBL_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_TargetBL_ComboBox
        '
        Me.PJ_TargetBL_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_TargetBL_ComboBox.FormattingEnabled = True
        Me.PJ_TargetBL_ComboBox.Location = New System.Drawing.Point(210, 226)
        Me.PJ_TargetBL_ComboBox.Name = "PJ_TargetBL_ComboBox"
        Me.PJ_TargetBL_ComboBox.Size = New System.Drawing.Size(160, 28)
        Me.PJ_TargetBL_ComboBox.TabIndex = 13
        '
        'PJ_GamutCal_Lab
        '
        Me.PJ_GamutCal_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_GamutCal_Lab.ForeColor = System.Drawing.Color.White
        Me.PJ_GamutCal_Lab.Location = New System.Drawing.Point(20, 262)
        Me.PJ_GamutCal_Lab.Name = "PJ_GamutCal_Lab"
        Me.PJ_GamutCal_Lab.Size = New System.Drawing.Size(180, 26)
        Me.PJ_GamutCal_Lab.TabIndex = 14
        Me.PJ_GamutCal_Lab.Text = "Gamut calibration"
        Me.PJ_GamutCal_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PJ_GamutCal_ComboBox
        '
        Me.PJ_GamutCal_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PJ_GamutCal_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PJ_GamutCal_ComboBox.FormattingEnabled = True
        Me.PJ_GamutCal_ComboBox.Location = New System.Drawing.Point(210, 262)
        Me.PJ_GamutCal_ComboBox.Name = "PJ_GamutCal_ComboBox"
        Me.PJ_GamutCal_ComboBox.Size = New System.Drawing.Size(160, 28)
        Me.PJ_GamutCal_ComboBox.TabIndex = 15
        '
        'Label_fakeButton_PJ_OK
        '
        Me.Label_fakeButton_PJ_OK.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_PJ_OK.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_PJ_OK.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_PJ_OK.Location = New System.Drawing.Point(150, 310)
        Me.Label_fakeButton_PJ_OK.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_PJ_OK.Name = "Label_fakeButton_PJ_OK"
        Me.Label_fakeButton_PJ_OK.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_PJ_OK.TabIndex = 16
        Me.Label_fakeButton_PJ_OK.Text = "OK"
        Me.Label_fakeButton_PJ_OK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_PJ_OK.UseCompatibleTextRendering = True
        '
        'Label_fakeButton_PJ_Cancel
        '
        Me.Label_fakeButton_PJ_Cancel.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_PJ_Cancel.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_PJ_Cancel.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_PJ_Cancel.Location = New System.Drawing.Point(270, 310)
        Me.Label_fakeButton_PJ_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_PJ_Cancel.Name = "Label_fakeButton_PJ_Cancel"
        Me.Label_fakeButton_PJ_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_PJ_Cancel.TabIndex = 17
        Me.Label_fakeButton_PJ_Cancel.Text = "Cancel"
        Me.Label_fakeButton_PJ_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_PJ_Cancel.UseCompatibleTextRendering = True
        '
        'cls_Project_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 360)
        Me.Controls.Add(Me.Label_fakeButton_PJ_Cancel)
        Me.Controls.Add(Me.Label_fakeButton_PJ_OK)
        Me.Controls.Add(Me.PJ_GamutCal_ComboBox)
        Me.Controls.Add(Me.PJ_GamutCal_Lab)
        Me.Controls.Add(Me.PJ_TargetBL_ComboBox)
        Me.Controls.Add(Me.PJ_TargetBL_Lab)
        Me.Controls.Add(Me.PJ_TargetGamma_ComboBox)
        Me.Controls.Add(Me.PJ_TargetGamma_Lab)
        Me.Controls.Add(Me.PJ_TargetCT_ComboBox)
        Me.Controls.Add(Me.PJ_TargetCT_Lab)
        Me.Controls.Add(Me.PJ_Column_NumericUpDown)
        Me.Controls.Add(Me.PJ_Column_Lab)
        Me.Controls.Add(Me.PJ_Row_NumericUpDown)
        Me.Controls.Add(Me.PJ_Row_Lab)
        Me.Controls.Add(Me.PJ_TileMatrix_Lab)
        Me.Controls.Add(Me.PJ_Name_TextBox)
        Me.Controls.Add(Me.PJ_Name_Lab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cls_Project_Frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New project"
        CType(Me.PJ_Row_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PJ_Column_NumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PJ_Name_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_Name_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents PJ_TileMatrix_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_Row_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_Row_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PJ_Column_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_Column_NumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PJ_TargetCT_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_TargetCT_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PJ_TargetGamma_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_TargetGamma_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PJ_TargetBL_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_TargetBL_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PJ_GamutCal_Lab As System.Windows.Forms.Label
    Friend WithEvents PJ_GamutCal_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label_fakeButton_PJ_OK As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_PJ_Cancel As System.Windows.Forms.Label
End Class
