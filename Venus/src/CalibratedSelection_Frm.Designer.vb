<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalibratedSelection_Frm
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CS_SelFirstCal_ListBox = New System.Windows.Forms.ListBox()
        Me.Label_fakeButton_CS_Set = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CS_Exit = New System.Windows.Forms.Label()
        Me.CS_SelFirstCal_Lab = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CS_SelFirstCal_ListBox
        '
        Me.CS_SelFirstCal_ListBox.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_SelFirstCal_ListBox.FormattingEnabled = True
        Me.CS_SelFirstCal_ListBox.ItemHeight = 23
        Me.CS_SelFirstCal_ListBox.Location = New System.Drawing.Point(48, 53)
        Me.CS_SelFirstCal_ListBox.Name = "CS_SelFirstCal_ListBox"
        Me.CS_SelFirstCal_ListBox.Size = New System.Drawing.Size(169, 165)
        Me.CS_SelFirstCal_ListBox.TabIndex = 0
        '
        'Label_fakeButton_CS_Set
        '
        Me.Label_fakeButton_CS_Set.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CS_Set.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CS_Set.Image = My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CS_Set.Location = New System.Drawing.Point(27, 232)
        Me.Label_fakeButton_CS_Set.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CS_Set.Name = "Label_fakeButton_CS_Set"
        Me.Label_fakeButton_CS_Set.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CS_Set.TabIndex = 21
        Me.Label_fakeButton_CS_Set.Text = "Set"
        Me.Label_fakeButton_CS_Set.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CS_Set.UseCompatibleTextRendering = True
        '
        'Label_fakeButton_CS_Exit
        '
        Me.Label_fakeButton_CS_Exit.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CS_Exit.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CS_Exit.Image = My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CS_Exit.Location = New System.Drawing.Point(146, 232)
        Me.Label_fakeButton_CS_Exit.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CS_Exit.Name = "Label_fakeButton_CS_Exit"
        Me.Label_fakeButton_CS_Exit.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CS_Exit.TabIndex = 22
        Me.Label_fakeButton_CS_Exit.Text = "Exit"
        Me.Label_fakeButton_CS_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CS_Exit.UseCompatibleTextRendering = True
        '
        'CS_SelFirstCal_Lab
        '
        Me.CS_SelFirstCal_Lab.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.CS_SelFirstCal_Lab.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CS_SelFirstCal_Lab.ForeColor = System.Drawing.Color.White
        Me.CS_SelFirstCal_Lab.Location = New System.Drawing.Point(18, 18)
        Me.CS_SelFirstCal_Lab.Name = "CS_SelFirstCal_Lab"
        Me.CS_SelFirstCal_Lab.Size = New System.Drawing.Size(235, 23)
        Me.CS_SelFirstCal_Lab.TabIndex = 23
        Me.CS_SelFirstCal_Lab.Text = "Select ID to do the first calibration"
        Me.CS_SelFirstCal_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalibratedSelection_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(265, 282)
        Me.Controls.Add(Me.CS_SelFirstCal_Lab)
        Me.Controls.Add(Me.Label_fakeButton_CS_Set)
        Me.Controls.Add(Me.Label_fakeButton_CS_Exit)
        Me.Controls.Add(Me.CS_SelFirstCal_ListBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CalibratedSelection_Frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select first calibration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CS_SelFirstCal_ListBox As System.Windows.Forms.ListBox
    Friend WithEvents Label_fakeButton_CS_Set As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_CS_Exit As System.Windows.Forms.Label
    Friend WithEvents CS_SelFirstCal_Lab As System.Windows.Forms.Label
End Class
