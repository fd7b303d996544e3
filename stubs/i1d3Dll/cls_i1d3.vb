Namespace i1d3Dll
Public Class cls_i1d3
End Class
End Namespace
