<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Connection_Frm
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
        Me.CN_ComPort_Lab = New System.Windows.Forms.Label()
        Me.CN_ComPort_ComboBox = New System.Windows.Forms.ComboBox()
        Me.CN_Method_Lab = New System.Windows.Forms.Label()
        Me.CN_All_RadioButton = New System.Windows.Forms.RadioButton()
        Me.CN_Single_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Label_fakeButton_CN_Connect = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CN_Cancel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CN_ComPort_Lab
        '
        Me.CN_ComPort_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN_ComPort_Lab.ForeColor = System.Drawing.Color.White
        Me.CN_ComPort_Lab.Location = New System.Drawing.Point(20, 20)
        Me.CN_ComPort_Lab.Name = "CN_ComPort_Lab"
        Me.CN_ComPort_Lab.Size = New System.Drawing.Size(140, 26)
        Me.CN_ComPort_Lab.TabIndex = 1
        Me.CN_ComPort_Lab.Text = "COM port"
        Me.CN_ComPort_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CN_ComPort_ComboBox
        '
        Me.CN_ComPort_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN_ComPort_ComboBox.FormattingEnabled = True
        Me.CN_ComPort_ComboBox.Location = New System.Drawing.Point(170, 20)
        Me.CN_ComPort_ComboBox.Name = "CN_ComPort_ComboBox"
        Me.CN_ComPort_ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.CN_ComPort_ComboBox.TabIndex = 2
        '
        'CN_Method_Lab
        '
        Me.CN_Method_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN_Method_Lab.ForeColor = System.Drawing.Color.White
        Me.CN_Method_Lab.Location = New System.Drawing.Point(20, 60)
        Me.CN_Method_Lab.Name = "CN_Method_Lab"
        Me.CN_Method_Lab.Size = New System.Drawing.Size(330, 26)
        Me.CN_Method_Lab.TabIndex = 3
        Me.CN_Method_Lab.Text = "Connect method"
        Me.CN_Method_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CN_All_RadioButton
        '
        Me.CN_All_RadioButton.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN_All_RadioButton.ForeColor = System.Drawing.Color.White
        Me.CN_All_RadioButton.Checked = True
        Me.CN_All_RadioButton.Location = New System.Drawing.Point(40, 90)
        Me.CN_All_RadioButton.Name = "CN_All_RadioButton"
        Me.CN_All_RadioButton.Size = New System.Drawing.Size(150, 26)
        Me.CN_All_RadioButton.TabIndex = 4
        Me.CN_All_RadioButton.Text = "All"
        Me.CN_All_RadioButton.UseVisualStyleBackColor = True
        '
        'CN_Single_RadioButton
        '
        Me.CN_Single_RadioButton.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CN_Single_RadioButton.ForeColor = System.Drawing.Color.White
        Me.CN_Single_RadioButton.Location = New System.Drawing.Point(200, 90)
        Me.CN_Single_RadioButton.Name = "CN_Single_RadioButton"
        Me.CN_Single_RadioButton.Size = New System.Drawing.Size(150, 26)
        Me.CN_Single_RadioButton.TabIndex = 5
        Me.CN_Single_RadioButton.TabStop = True
        Me.CN_Single_RadioButton.Text = "Single"
        Me.CN_Single_RadioButton.UseVisualStyleBackColor = True
        '
        'Label_fakeButton_CN_Connect
        '
        Me.Label_fakeButton_CN_Connect.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CN_Connect.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CN_Connect.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CN_Connect.Location = New System.Drawing.Point(130, 135)
        Me.Label_fakeButton_CN_Connect.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CN_Connect.Name = "Label_fakeButton_CN_Connect"
        Me.Label_fakeButton_CN_Connect.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CN_Connect.TabIndex = 6
        Me.Label_fakeButton_CN_Connect.Text = "Connect"
        Me.Label_fakeButton_CN_Connect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CN_Connect.UseCompatibleTextRendering = True
        '
        'Label_fakeButton_CN_Cancel
        '
        Me.Label_fakeButton_CN_Cancel.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CN_Cancel.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CN_Cancel.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CN_Cancel.Location = New System.Drawing.Point(250, 135)
        Me.Label_fakeButton_CN_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CN_Cancel.Name = "Label_fakeButton_CN_Cancel"
        Me.Label_fakeButton_CN_Cancel.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CN_Cancel.TabIndex = 7
        Me.Label_fakeButton_CN_Cancel.Text = "Cancel"
        Me.Label_fakeButton_CN_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CN_Cancel.UseCompatibleTextRendering = True
        '
        'Connection_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(370, 185)
        Me.Controls.Add(Me.Label_fakeButton_CN_Cancel)
        Me.Controls.Add(Me.Label_fakeButton_CN_Connect)
        Me.Controls.Add(Me.CN_Single_RadioButton)
        Me.Controls.Add(Me.CN_All_RadioButton)
        Me.Controls.Add(Me.CN_Method_Lab)
        Me.Controls.Add(Me.CN_ComPort_ComboBox)
        Me.Controls.Add(Me.CN_ComPort_Lab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Connection_Frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Connect to RS232"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CN_ComPort_Lab As System.Windows.Forms.Label
    Friend WithEvents CN_ComPort_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CN_Method_Lab As System.Windows.Forms.Label
    Friend WithEvents CN_All_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CN_Single_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label_fakeButton_CN_Connect As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_CN_Cancel As System.Windows.Forms.Label
End Class
