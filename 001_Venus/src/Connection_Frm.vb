Public Class Connection_Frm
    Inherits System.Windows.Forms.Form
End Class
