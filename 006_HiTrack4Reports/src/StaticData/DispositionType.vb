' Fixed identifier strings, one per disposition type. They all share one upper-case prefix and
' differ only in the final digit.
Namespace StaticData
Public Class DispositionType
    Public Const FluctuatingConductive As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59601"
    Public Const Mixed As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59602"
    Public Const NA As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59603"
    Public Const PermanentConductive As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59604"
    Public Const Sensorineural As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59605"
    ''' <summary>
    ''' Unknown, Undetermined and NoneSpecified are separate values, so code that treats them alike
    ''' must test for each one.
    ''' </summary>
    Public Const Unknown As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59606"
    Public Const Undetermined As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59607"
    Public Const Neural As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59608"
    Public Const NoneSpecified As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59609"
End Class
End Namespace
