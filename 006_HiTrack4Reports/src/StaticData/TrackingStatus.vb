' Holds fixed status identifiers as GUID-formatted string constants.
Namespace StaticData
    Public Class TrackingStatus

        ''' <summary>
        ''' The six values differ only in their final digit and must stay unique.
        ''' </summary>
        Public Const In_Progress As String = "AD105D1A-B10F-ACE0-0000-000000000001"
        Public Const Refused As String = "AD105D1A-B10F-ACE0-0000-000000000002"
        Public Const Transferred_Out As String = "AD105D1A-B10F-ACE0-0000-000000000003"
        Public Const Deceased As String = "AD105D1A-B10F-ACE0-0000-000000000004"
        Public Const Lost As String = "AD105D1A-B10F-ACE0-0000-000000000005"
        Public Const Complete As String = "AD105D1A-B10F-ACE0-0000-000000000006"

    End Class
End Namespace
