Public Class CenterPattern_Frm
    Inherits System.Windows.Forms.Form
End Class
