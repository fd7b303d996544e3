Public Class cls_Project_Frm
    Inherits System.Windows.Forms.Form
End Class
