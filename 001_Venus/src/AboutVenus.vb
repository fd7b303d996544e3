Public Class AboutVenus
    Inherits System.Windows.Forms.Form
End Class
