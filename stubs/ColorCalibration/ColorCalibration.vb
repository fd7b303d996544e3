Namespace ColorCalibration
    Public Structure sColor
        Public Red As Integer
        Public Green As Integer
        Public Blue As Integer
    End Structure
    Public Structure sxy
        Public x As Single
        Public y As Single
    End Structure
    Public Structure sXYZ
        Public X As Single
        Public Y As Single
        Public Z As Single
    End Structure
    Public Class ColorCalibration
    End Class
End Namespace
