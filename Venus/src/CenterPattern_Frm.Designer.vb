<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CenterPattern_Frm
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
        Me.CP_Pattern_Lab = New System.Windows.Forms.Label()
        Me.CP_Pattern_ComboBox = New System.Windows.Forms.ComboBox()
        Me.CP_Monitor_Lab = New System.Windows.Forms.Label()
        Me.CP_Single_RadioButton = New System.Windows.Forms.RadioButton()
        Me.CP_All_RadioButton = New System.Windows.Forms.RadioButton()
        Me.Label_fakeButton_CP_Set = New System.Windows.Forms.Label()
        Me.Label_fakeButton_CP_Exit = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'CP_Pattern_Lab
        '
        Me.CP_Pattern_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Pattern_Lab.ForeColor = System.Drawing.Color.White
        Me.CP_Pattern_Lab.Location = New System.Drawing.Point(20, 20)
        Me.CP_Pattern_Lab.Name = "CP_Pattern_Lab"
        Me.CP_Pattern_Lab.Size = New System.Drawing.Size(140, 26)
        Me.CP_Pattern_Lab.TabIndex = 1
        Me.CP_Pattern_Lab.Text = "Center pattern"
        Me.CP_Pattern_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CP_Pattern_ComboBox
        '
        Me.CP_Pattern_ComboBox.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Pattern_ComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CP_Pattern_ComboBox.FormattingEnabled = True
        Me.CP_Pattern_ComboBox.Location = New System.Drawing.Point(170, 20)
        Me.CP_Pattern_ComboBox.Name = "CP_Pattern_ComboBox"
        Me.CP_Pattern_ComboBox.Size = New System.Drawing.Size(180, 28)
        Me.CP_Pattern_ComboBox.TabIndex = 2
        '
        'CP_Monitor_Lab
        '
        Me.CP_Monitor_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Monitor_Lab.ForeColor = System.Drawing.Color.White
        Me.CP_Monitor_Lab.Location = New System.Drawing.Point(20, 60)
        Me.CP_Monitor_Lab.Name = "CP_Monitor_Lab"
        Me.CP_Monitor_Lab.Size = New System.Drawing.Size(140, 26)
        Me.CP_Monitor_Lab.TabIndex = 3
        Me.CP_Monitor_Lab.Text = "Monitor"
        Me.CP_Monitor_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CP_Single_RadioButton
        '
        Me.CP_Single_RadioButton.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_Single_RadioButton.ForeColor = System.Drawing.Color.White
        Me.CP_Single_RadioButton.Checked = True
        Me.CP_Single_RadioButton.Location = New System.Drawing.Point(170, 60)
        Me.CP_Single_RadioButton.Name = "CP_Single_RadioButton"
        Me.CP_Single_RadioButton.Size = New System.Drawing.Size(90, 26)
        Me.CP_Single_RadioButton.TabIndex = 4
        Me.CP_Single_RadioButton.Text = "Single"
        Me.CP_Single_RadioButton.UseVisualStyleBackColor = True
        '
        'CP_All_RadioButton
        '
        Me.CP_All_RadioButton.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CP_All_RadioButton.ForeColor = System.Drawing.Color.White
        Me.CP_All_RadioButton.Location = New System.Drawing.Point(270, 60)
        Me.CP_All_RadioButton.Name = "CP_All_RadioButton"
        Me.CP_All_RadioButton.Size = New System.Drawing.Size(80, 26)
        Me.CP_All_RadioButton.TabIndex = 5
        Me.CP_All_RadioButton.TabStop = True
        Me.CP_All_RadioButton.Text = "All"
        Me.CP_All_RadioButton.UseVisualStyleBackColor = True
        '
        'Label_fakeButton_CP_Set
        '
        Me.Label_fakeButton_CP_Set.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CP_Set.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CP_Set.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CP_Set.Location = New System.Drawing.Point(130, 105)
        Me.Label_fakeButton_CP_Set.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CP_Set.Name = "Label_fakeButton_CP_Set"
        Me.Label_fakeButton_CP_Set.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CP_Set.TabIndex = 6
        Me.Label_fakeButton_CP_Set.Text = "Set"
        Me.Label_fakeButton_CP_Set.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CP_Set.UseCompatibleTextRendering = True
        '
        'Label_fakeButton_CP_Exit
        '
        Me.Label_fakeButton_CP_Exit.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_CP_Exit.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_CP_Exit.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_CP_Exit.Location = New System.Drawing.Point(250, 105)
        Me.Label_fakeButton_CP_Exit.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_CP_Exit.Name = "Label_fakeButton_CP_Exit"
        Me.Label_fakeButton_CP_Exit.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_CP_Exit.TabIndex = 7
        Me.Label_fakeButton_CP_Exit.Text = "Exit"
        Me.Label_fakeButton_CP_Exit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_CP_Exit.UseCompatibleTextRendering = True
        '
        'CenterPattern_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(370, 155)
        Me.Controls.Add(Me.Label_fakeButton_CP_Exit)
        Me.Controls.Add(Me.Label_fakeButton_CP_Set)
        Me.Controls.Add(Me.CP_All_RadioButton)
        Me.Controls.Add(Me.CP_Single_RadioButton)
        Me.Controls.Add(Me.CP_Monitor_Lab)
        Me.Controls.Add(Me.CP_Pattern_ComboBox)
        Me.Controls.Add(Me.CP_Pattern_Lab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CenterPattern_Frm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Center pattern"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CP_Pattern_Lab As System.Windows.Forms.Label
    Friend WithEvents CP_Pattern_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CP_Monitor_Lab As System.Windows.Forms.Label
    Friend WithEvents CP_Single_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents CP_All_RadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents Label_fakeButton_CP_Set As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_CP_Exit As System.Windows.Forms.Label
End Class
