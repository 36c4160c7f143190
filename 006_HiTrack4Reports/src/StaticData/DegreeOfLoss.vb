' Fixed identifier strings, one per degree-of-loss value. They all share one prefix and differ
' only in their last characters, so a typo in the tail picks a different value.
Namespace StaticData
Public Class DegreeOfLoss
    Public Const Mild As String = "00DABBBB-FA1C-4398-9230-045D3CE59601"
    Public Const Moderate As String = "00DABBBB-FA1C-4398-9230-045D3CE59602"
    Public Const Profound As String = "00DABBBB-FA1C-4398-9230-045D3CE59603"
    Public Const Severe As String = "00DABBBB-FA1C-4398-9230-045D3CE59604"
    Public Const None As String = "00DABBBB-FA1C-4398-9230-045D3CE59605"
    Public Const Mild_Moderate As String = "00DABBBB-FA1C-4398-9230-045D3CE59606"
    Public Const Moderate_Severe As String = "00DABBBB-FA1C-4398-9230-045D3CE59607"
    Public Const Severe_Profound As String = "00DABBBB-FA1C-4398-9230-045D3CE59608"
    Public Const Undetermined As String = "00DABBBB-FA1C-4398-9230-045D3CE59609"
    ''' <summary>
    ''' Mild_Severe and Slight are written in lower case, unlike the rest, so any case-sensitive
    ''' comparison against them must use exactly this form.
    ''' </summary>
    Public Const Mild_Severe As String = "00dabbbb-fa1c-4398-9230-045d3ce59610"
	Public Const Slight As String = "00dabbbb-fa1c-4398-9230-045d3ce5961A"
End Class
End Namespace
