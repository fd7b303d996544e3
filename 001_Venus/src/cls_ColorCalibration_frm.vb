Public Class cls_ColorCalibration_frm
    Inherits System.Windows.Forms.Form
End Class
