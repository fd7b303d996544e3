<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Progress_Frm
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
        Me.components = New System.ComponentModel.Container()
        Me.PF_ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.Label_fakeButton_PF_Exit = New System.Windows.Forms.Label()
        Me.Progress_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.PF_ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PF_Time_v_Lab = New System.Windows.Forms.Label()
        Me.PF_timer_Lab = New System.Windows.Forms.Label()
        Me.PF_unnit_Lab = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'PF_ProgressBar
        '
        Me.PF_ProgressBar.Location = New System.Drawing.Point(17, 22)
        Me.PF_ProgressBar.Maximum = 60
        Me.PF_ProgressBar.Name = "PF_ProgressBar"
        Me.PF_ProgressBar.Size = New System.Drawing.Size(398, 32)
        Me.PF_ProgressBar.Step = 1
        Me.PF_ProgressBar.TabIndex = 1
        '
        'Label_fakeButton_PF_Exit
        '
        Me.Label_fakeButton_PF_Exit.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_PF_Exit.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_PF_Exit.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_PF_Exit.Location = New System.Drawing.Point(315, 71)
        Me.Label_fakeButton_PF_Exit.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_PF_Exit.Name = "Label_fakeButton_PF_Exit"
        Me.Label_fakeButton_PF_Exit.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_PF_Exit.TabIndex = 19
        Me.Label_fakeButton_PF_Exit.Text = "Exit"
        Me.Label_fakeButton_PF_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_PF_Exit.UseCompatibleTextRendering = True
        '
        'Progress_Timer
        '
        Me.Progress_Timer.Interval = 20000
        '
        'PF_Time_v_Lab
        '
        Me.PF_Time_v_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PF_Time_v_Lab.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PF_Time_v_Lab.ForeColor = System.Drawing.Color.White
        Me.PF_Time_v_Lab.Location = New System.Drawing.Point(146, 70)
        Me.PF_Time_v_Lab.Name = "PF_Time_v_Lab"
        Me.PF_Time_v_Lab.Size = New System.Drawing.Size(46, 30)
        Me.PF_Time_v_Lab.TabIndex = 20
        Me.PF_Time_v_Lab.Text = "255"
        Me.PF_Time_v_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PF_timer_Lab
        '
        Me.PF_timer_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PF_timer_Lab.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PF_timer_Lab.ForeColor = System.Drawing.Color.White
        Me.PF_timer_Lab.Location = New System.Drawing.Point(19, 70)
        Me.PF_timer_Lab.Name = "PF_timer_Lab"
        Me.PF_timer_Lab.Size = New System.Drawing.Size(127, 30)
        Me.PF_timer_Lab.TabIndex = 21
        Me.PF_timer_Lab.Text = "Power on timer:"
        Me.PF_timer_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PF_unnit_Lab
        '
        Me.PF_unnit_Lab.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PF_unnit_Lab.Font = New System.Drawing.Font("Gill Sans MT", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PF_unnit_Lab.ForeColor = System.Drawing.Color.White
        Me.PF_unnit_Lab.Location = New System.Drawing.Point(192, 70)
        Me.PF_unnit_Lab.Name = "PF_unnit_Lab"
        Me.PF_unnit_Lab.Size = New System.Drawing.Size(72, 30)
        Me.PF_unnit_Lab.TabIndex = 22
        Me.PF_unnit_Lab.Text = "minutes"
        Me.PF_unnit_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Progress_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(432, 113)
        Me.Controls.Add(Me.PF_unnit_Lab)
        Me.Controls.Add(Me.PF_timer_Lab)
        Me.Controls.Add(Me.PF_Time_v_Lab)
        Me.Controls.Add(Me.Label_fakeButton_PF_Exit)
        Me.Controls.Add(Me.PF_ProgressBar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Progress_Frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Warm-up time progress"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PF_ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_fakeButton_PF_Exit As System.Windows.Forms.Label
    Friend WithEvents Progress_Timer As System.Windows.Forms.Timer
    Friend WithEvents PF_ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PF_Time_v_Lab As System.Windows.Forms.Label
    Friend WithEvents PF_timer_Lab As System.Windows.Forms.Label
    Friend WithEvents PF_unnit_Lab As System.Windows.Forms.Label
End Class
