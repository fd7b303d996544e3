<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutVenus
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
        Me.AB_Name_Lab = New System.Windows.Forms.Label()
        Me.AB_Version_Lab = New System.Windows.Forms.Label()
        Me.AB_Description_Lab = New System.Windows.Forms.Label()
        Me.Label_fakeButton_AB_OK = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'AB_Name_Lab
        '
        Me.AB_Name_Lab.Font = New System.Drawing.Font("Gill Sans MT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AB_Name_Lab.ForeColor = System.Drawing.Color.White
        Me.AB_Name_Lab.Location = New System.Drawing.Point(20, 20)
        Me.AB_Name_Lab.Name = "AB_Name_Lab"
        Me.AB_Name_Lab.Size = New System.Drawing.Size(320, 30)
        Me.AB_Name_Lab.TabIndex = 1
        Me.AB_Name_Lab.Text = "Venus"
        Me.AB_Name_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AB_Version_Lab
        '
        Me.AB_Version_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AB_Version_Lab.ForeColor = System.Drawing.Color.White
        Me.AB_Version_Lab.Location = New System.Drawing.Point(20, 55)
        Me.AB_Version_Lab.Name = "AB_Version_Lab"
        Me.AB_Version_Lab.Size = New System.Drawing.Size(320, 26)
        Me.AB_Version_Lab.TabIndex = 2
        Me.AB_Version_Lab.Text = "Version"
        Me.AB_Version_Lab.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AB_Description_Lab
        '
        Me.AB_Description_Lab.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AB_Description_Lab.ForeColor = System.Drawing.Color.White
        Me.AB_Description_Lab.Location = New System.Drawing.Point(20, 90)
        Me.AB_Description_Lab.Name = "AB_Description_Lab"
        Me.AB_Description_Lab.Size = New System.Drawing.Size(320, 70)
        Me.AB_Description_Lab.TabIndex = 3
        Me.AB_Description_Lab.Text = ""
        Me.AB_Description_Lab.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Label_fakeButton_AB_OK
        '
        Me.Label_fakeButton_AB_OK.Font = New System.Drawing.Font("Gill Sans MT", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_fakeButton_AB_OK.ForeColor = System.Drawing.Color.White
        Me.Label_fakeButton_AB_OK.Image = Global.Venus.My.Resources.Resources.button_gray_bg_normal
        Me.Label_fakeButton_AB_OK.Location = New System.Drawing.Point(240, 170)
        Me.Label_fakeButton_AB_OK.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_fakeButton_AB_OK.Name = "Label_fakeButton_AB_OK"
        Me.Label_fakeButton_AB_OK.Size = New System.Drawing.Size(100, 30)
        Me.Label_fakeButton_AB_OK.TabIndex = 4
        Me.Label_fakeButton_AB_OK.Text = "OK"
        Me.Label_fakeButton_AB_OK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_fakeButton_AB_OK.UseCompatibleTextRendering = True
        '
        'AboutVenus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(67, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(360, 215)
        Me.Controls.Add(Me.Label_fakeButton_AB_OK)
        Me.Controls.Add(Me.AB_Description_Lab)
        Me.Controls.Add(Me.AB_Version_Lab)
        Me.Controls.Add(Me.AB_Name_Lab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutVenus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Venus"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AB_Name_Lab As System.Windows.Forms.Label
    Friend WithEvents AB_Version_Lab As System.Windows.Forms.Label
    Friend WithEvents AB_Description_Lab As System.Windows.Forms.Label
    Friend WithEvents Label_fakeButton_AB_OK As System.Windows.Forms.Label
End Class
