Partial Public Class cls_CustomerPort
    Public Sub SETFunction(ByVal SetValue As Short, ByVal SetType As Short) Implements cls_ComPortServ.SETFunction
    End Sub
    Public Function GETFunction(ByVal GetOPType As Short) As Integer Implements cls_ComPortServ.GETFunction
    End Function
    Public Function GETFunction(ByVal GetOPType As Short, ByRef a As String) As Integer Implements cls_ComPortServ.GETFunction
    End Function
    Public Sub SETGammaLUTFunction(ByRef Gamma_Value() As ColorCalibration.sColor, ByRef Gamma_Offset As UInt32, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.SETGammaLUTFunction
    End Sub
    Public Sub GETGammaLUTFunction(ByRef Gamma_Offset As UInt32, ByRef Gamma_Length As UInt32, ByRef Gamma_Node_Value() As ColorCalibration.sColor, ByRef CRC_Num_Max As Short, ByRef GammaTable_Num_Max As Short) Implements cls_ComPortServ.GETGammaLUTFunction
    End Sub
    Public Sub SET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.SET3x3MatrixFunction
    End Sub
    Public Sub GET3x3MatrixFunction(ByRef CTSelection As UInt16, ByRef GamutMatrix(,) As UInt16) Implements cls_ComPortServ.GET3x3MatrixFunction
    End Sub
End Class
