<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WaitingScreen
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
        Me.components = New System.ComponentModel.Container
        Me.PleaseWaitng = New System.Windows.Forms.Label
        Me.Logo_PictureBox = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox_Waiting_LeftTop = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_LeftMiddle = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_LeftBottom = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_MiddleTop = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_MiddleBottom = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_RightTop = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_RightMiddle = New System.Windows.Forms.PictureBox
        Me.PictureBox_Waiting_RightBottom = New System.Windows.Forms.PictureBox
        Me.DotLab = New System.Windows.Forms.Label
        Me.PictureBox_Waiting_Center = New System.Windows.Forms.PictureBox
        Me.WaitingTimer = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Logo_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox_Waiting_LeftTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_LeftMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_LeftBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_MiddleTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_MiddleBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_RightTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_RightMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_RightBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Waiting_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PleaseWaitng
        '
        Me.PleaseWaitng.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PleaseWaitng.Font = New System.Drawing.Font("Gill Sans MT", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PleaseWaitng.ForeColor = System.Drawing.Color.White
        Me.PleaseWaitng.Location = New System.Drawing.Point(150, 50)
        Me.PleaseWaitng.Name = "PleaseWaitng"
        Me.PleaseWaitng.Size = New System.Drawing.Size(227, 43)
        Me.PleaseWaitng.TabIndex = 0
        Me.PleaseWaitng.Text = "Please Waiting"
        '
        'Logo_PictureBox
        '
        Me.Logo_PictureBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Logo_PictureBox.BackgroundImage = My.Resources.Resources.wait_1
        Me.Logo_PictureBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Logo_PictureBox.Location = New System.Drawing.Point(30, 30)
        Me.Logo_PictureBox.Name = "Logo_PictureBox"
        Me.Logo_PictureBox.Size = New System.Drawing.Size(80, 80)
        Me.Logo_PictureBox.TabIndex = 1
        Me.Logo_PictureBox.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Lime
        Me.Panel1.Controls.Add(Me.Logo_PictureBox)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_LeftTop)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_LeftMiddle)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_LeftBottom)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_MiddleTop)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_MiddleBottom)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_RightTop)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_RightMiddle)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_RightBottom)
        Me.Panel1.Controls.Add(Me.DotLab)
        Me.Panel1.Controls.Add(Me.PleaseWaitng)
        Me.Panel1.Controls.Add(Me.PictureBox_Waiting_Center)
        Me.Panel1.Location = New System.Drawing.Point(5, 5)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(420, 140)
        Me.Panel1.TabIndex = 2
        '
        'PictureBox_Waiting_LeftTop
        '
        Me.PictureBox_Waiting_LeftTop.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_LeftTop.BackgroundImage = My.Resources.Resources.waiting_bg_left_top
        Me.PictureBox_Waiting_LeftTop.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Waiting_LeftTop.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_LeftTop.Name = "PictureBox_Waiting_LeftTop"
        Me.PictureBox_Waiting_LeftTop.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox_Waiting_LeftTop.TabIndex = 11
        Me.PictureBox_Waiting_LeftTop.TabStop = False
        '
        'PictureBox_Waiting_LeftMiddle
        '
        Me.PictureBox_Waiting_LeftMiddle.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_LeftMiddle.BackgroundImage = My.Resources.Resources.waiting_bg_left_middle
        Me.PictureBox_Waiting_LeftMiddle.Location = New System.Drawing.Point(0, 10)
        Me.PictureBox_Waiting_LeftMiddle.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_LeftMiddle.Name = "PictureBox_Waiting_LeftMiddle"
        Me.PictureBox_Waiting_LeftMiddle.Size = New System.Drawing.Size(10, 120)
        Me.PictureBox_Waiting_LeftMiddle.TabIndex = 10
        Me.PictureBox_Waiting_LeftMiddle.TabStop = False
        '
        'PictureBox_Waiting_LeftBottom
        '
        Me.PictureBox_Waiting_LeftBottom.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_LeftBottom.BackgroundImage = My.Resources.Resources.waiting_bg_left_bottom
        Me.PictureBox_Waiting_LeftBottom.Location = New System.Drawing.Point(0, 130)
        Me.PictureBox_Waiting_LeftBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_LeftBottom.Name = "PictureBox_Waiting_LeftBottom"
        Me.PictureBox_Waiting_LeftBottom.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox_Waiting_LeftBottom.TabIndex = 3
        Me.PictureBox_Waiting_LeftBottom.TabStop = False
        '
        'PictureBox_Waiting_MiddleTop
        '
        Me.PictureBox_Waiting_MiddleTop.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_MiddleTop.BackgroundImage = My.Resources.Resources.waiting_bg_middle_top
        Me.PictureBox_Waiting_MiddleTop.Location = New System.Drawing.Point(10, 0)
        Me.PictureBox_Waiting_MiddleTop.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_MiddleTop.Name = "PictureBox_Waiting_MiddleTop"
        Me.PictureBox_Waiting_MiddleTop.Size = New System.Drawing.Size(400, 10)
        Me.PictureBox_Waiting_MiddleTop.TabIndex = 9
        Me.PictureBox_Waiting_MiddleTop.TabStop = False
        '
        'PictureBox_Waiting_MiddleBottom
        '
        Me.PictureBox_Waiting_MiddleBottom.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_MiddleBottom.BackgroundImage = My.Resources.Resources.waiting_bg_middle_bottom
        Me.PictureBox_Waiting_MiddleBottom.Location = New System.Drawing.Point(10, 130)
        Me.PictureBox_Waiting_MiddleBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_MiddleBottom.Name = "PictureBox_Waiting_MiddleBottom"
        Me.PictureBox_Waiting_MiddleBottom.Size = New System.Drawing.Size(400, 10)
        Me.PictureBox_Waiting_MiddleBottom.TabIndex = 5
        Me.PictureBox_Waiting_MiddleBottom.TabStop = False
        '
        'PictureBox_Waiting_RightTop
        '
        Me.PictureBox_Waiting_RightTop.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_RightTop.BackgroundImage = My.Resources.Resources.waiting_bg_right_top
        Me.PictureBox_Waiting_RightTop.Location = New System.Drawing.Point(410, 0)
        Me.PictureBox_Waiting_RightTop.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_RightTop.Name = "PictureBox_Waiting_RightTop"
        Me.PictureBox_Waiting_RightTop.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox_Waiting_RightTop.TabIndex = 7
        Me.PictureBox_Waiting_RightTop.TabStop = False
        '
        'PictureBox_Waiting_RightMiddle
        '
        Me.PictureBox_Waiting_RightMiddle.BackColor = System.Drawing.Color.Lime
        Me.PictureBox_Waiting_RightMiddle.BackgroundImage = My.Resources.Resources.waiting_bg_right_middle
        Me.PictureBox_Waiting_RightMiddle.Location = New System.Drawing.Point(410, 10)
        Me.PictureBox_Waiting_RightMiddle.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_RightMiddle.Name = "PictureBox_Waiting_RightMiddle"
        Me.PictureBox_Waiting_RightMiddle.Size = New System.Drawing.Size(10, 120)
        Me.PictureBox_Waiting_RightMiddle.TabIndex = 8
        Me.PictureBox_Waiting_RightMiddle.TabStop = False
        '
        'PictureBox_Waiting_RightBottom
        '
        Me.PictureBox_Waiting_RightBottom.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox_Waiting_RightBottom.BackgroundImage = My.Resources.Resources.waiting_bg_right_bottom
        Me.PictureBox_Waiting_RightBottom.Image = My.Resources.Resources.waiting_bg_right_bottom
        Me.PictureBox_Waiting_RightBottom.Location = New System.Drawing.Point(410, 130)
        Me.PictureBox_Waiting_RightBottom.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_RightBottom.Name = "PictureBox_Waiting_RightBottom"
        Me.PictureBox_Waiting_RightBottom.Size = New System.Drawing.Size(10, 10)
        Me.PictureBox_Waiting_RightBottom.TabIndex = 6
        Me.PictureBox_Waiting_RightBottom.TabStop = False
        '
        'DotLab
        '
        Me.DotLab.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.DotLab.Font = New System.Drawing.Font("Gill Sans MT", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DotLab.ForeColor = System.Drawing.Color.White
        Me.DotLab.Location = New System.Drawing.Point(321, 50)
        Me.DotLab.Name = "DotLab"
        Me.DotLab.Size = New System.Drawing.Size(73, 43)
        Me.DotLab.TabIndex = 2
        Me.DotLab.Text = "....."
        Me.DotLab.Visible = False
        '
        'PictureBox_Waiting_Center
        '
        Me.PictureBox_Waiting_Center.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PictureBox_Waiting_Center.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox_Waiting_Center.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox_Waiting_Center.Name = "PictureBox_Waiting_Center"
        Me.PictureBox_Waiting_Center.Size = New System.Drawing.Size(400, 120)
        Me.PictureBox_Waiting_Center.TabIndex = 4
        Me.PictureBox_Waiting_Center.TabStop = False
        '
        'WaitingTimer
        '
        Me.WaitingTimer.Interval = 1000
        '
        'WaitingScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lime
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(430, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WaitingScreen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TransparencyKey = System.Drawing.Color.Lime
        CType(Me.Logo_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox_Waiting_LeftTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_LeftMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_LeftBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_MiddleTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_MiddleBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_RightTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_RightMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_RightBottom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Waiting_Center, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PleaseWaitng As System.Windows.Forms.Label
    Friend WithEvents Logo_PictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents WaitingTimer As System.Windows.Forms.Timer
    Friend WithEvents DotLab As System.Windows.Forms.Label
    Friend WithEvents PictureBox_Waiting_LeftTop As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_LeftMiddle As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_MiddleTop As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_RightMiddle As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_RightTop As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_RightBottom As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_MiddleBottom As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_Center As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Waiting_LeftBottom As System.Windows.Forms.PictureBox

End Class
