''' <summary>
''' Holds one calibration record: identifiers, a grid of measurement data, LastLv, and a coefficient
''' pair that SetBLCoff sets together.
''' </summary>
Public Class CalibrationDataList
    Public ID As Integer
    ''' <summary>
    ''' Bounds are upper indices, giving 4 by 17 entries, 68 in all.
    ''' </summary>
    Public RawData(3, 16) As cls_ColorCalibration.sMeasurementData
    Public BLCoff_m As Single
    Public BLCoff_b As Single
    Public LastLv As Single
    Public SN As Integer

    ''' <summary>
    ''' The arguments are only read, so the caller's variables stay unchanged despite ByRef.
    ''' </summary>
    Public Sub SetBLCoff(ByRef Coff_m As Single, ByRef Coff_b As Single)
        Me.BLCoff_m = Coff_m
        Me.BLCoff_b = Coff_b
    End Sub

End Class
