''' <summary>
''' Shows the product name, its version and a short description. OK closes the dialog.
''' </summary>
Public Class AboutVenus

    ''' <summary>
    ''' Every font uses the family named by the current resource set's IDS_FontFamily, so the
    ''' dialog's typeface changes with the language; the name is 14.25-point bold, the rest 11.25.
    ''' </summary>
    Private Sub UI_UpdateString()
        Dim fontsn As String = Venus.RM.GetString("IDS_FontFamily")

        AB_Name_Lab.Font = New Font(fontsn, 14.25!, FontStyle.Bold, GraphicsUnit.Point)
        AB_Version_Lab.Font = New Font(fontsn, 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        AB_Description_Lab.Font = New Font(fontsn, 11.25!, FontStyle.Regular, GraphicsUnit.Point)
        Label_fakeButton_AB_OK.Font = New Font(fontsn, 11.25!, FontStyle.Regular, GraphicsUnit.Point)

        ' Name and version come from the application's product information, not from resources;
        ' only the version prefix is translated.
        AB_Name_Lab.Text = Application.ProductName
        AB_Version_Lab.Text = Venus.RM.GetString("IDS_Version") & " " & Application.ProductVersion
        AB_Description_Lab.Text = Venus.RM.GetString("IDS_About_Description")
        Label_fakeButton_AB_OK.Text = Venus.RM.GetString("IDS_OK")

        Me.Text = Venus.RM.GetString("IDS_About_Venus")
    End Sub

    Private Sub AboutVenus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UI_UpdateString()
    End Sub

    Private Sub Label_fakeButton_AB_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label_fakeButton_AB_OK.Click
        Me.Close()
    End Sub

    Private Sub Label_fakeButton_AB_OK_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_AB_OK.MouseDown
        ' The label stands in for a button: it turns gray while pressed and back on MouseUp, and
        ' its Click closes the dialog.
        Call ChageFakeButtonBG_Gray(sender, State_t.Press)
    End Sub

    Private Sub Label_fakeButton_AB_OK_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label_fakeButton_AB_OK.MouseUp
        Call ChageFakeButtonBG_Gray(sender, State_t.Normal)
    End Sub

End Class
