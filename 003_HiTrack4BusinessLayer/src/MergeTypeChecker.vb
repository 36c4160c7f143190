''' <summary>
''' Class used for finding out what kind of merge is being done.
''' </summary>
''' <remarks></remarks>
Public Class MergeTypeChecker
    Dim m_cnn As String
    Dim m_facility_id As System.Guid
    Dim m_user_id As Guid

    ''' <summary>
    ''' Holds the connection string, the current facility and the user that the merge check runs
    ''' against.
    ''' </summary>
    Public Sub New(ByVal cnn As String, ByVal cur_facility_id As Guid, ByVal user_id As Guid)
        m_cnn = cnn
        m_facility_id = cur_facility_id
        m_user_id = user_id
    End Sub

    ''' <summary>
    ''' Callers treat CURRENT_FACILITY_MERGE and NON_CURRENT_FACILITY_MERGE as permitted. The
    ''' other two values end in refusal.
    ''' </summary>
    Public Enum HT4_MERGE_TYPE
        CURRENT_FACILITY_MERGE
        NON_CURRENT_FACILITY_MERGE
        USER_NO_ACCESS_RIGHTS
        FACILITY_NOT_FOUND
    End Enum

End Class
