' String constants for the two screening outcome labels, Pass and Refer.
Namespace StaticData
Public Class Test_Result_Desc
    Public Const Pass As String = "Pass"
    Public Const Refer As String = "Refer"
End Class
End Namespace
