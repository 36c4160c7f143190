' Fixed identifier strings for English and Spanish, differing only in the last digit.
Namespace StaticData
Public Class World_Language
    Public Const English As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59600"
    Public Const Spanish As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59601"
End Class
End Namespace
