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

    ''' <summary>
    ''' HT3.5 file: the facility is looked up by the HiTrack ID held as its Advanced ID
    ''' (alt_id). facility_id and protocol_id return the facility found and its first protocol.
    ''' </summary>
    Public Function CheckForMergeType(ByVal hitrack_id As String, ByRef facility_id As Guid, ByRef protocol_id As Guid) As HT4_MERGE_TYPE
        facility_id = FindFacility("select id from facility where alt_id = @alt_id", "@alt_id", hitrack_id.Trim)
        If facility_id.Equals(Guid.Empty) Then
            Return HT4_MERGE_TYPE.FACILITY_NOT_FOUND
        End If
        Dim dsProtocols As DataSet = New Login(m_cnn).GetFacilityProtocols(facility_id)
        If dsProtocols.Tables(0).Rows.Count > 0 Then
            protocol_id = CType(dsProtocols.Tables(0).Rows(0).Item("id"), Guid)
        End If
        Return MergeTypeForFacility(facility_id)
    End Function

    ''' <summary>
    ''' HT4 file: the facility is looked up by its id, then by an Advanced ID equal to that
    ''' id, then by its name. facility_returned is the facility found (Guid.Empty when none).
    ''' </summary>
    Public Function CheckForMergeType(ByVal file_facility_id As Guid, ByVal facility_name As String, ByVal protocol_id As Guid, ByRef facility_returned As Guid) As HT4_MERGE_TYPE
        facility_returned = FindFacility("select id from facility where id = @id", "@id", file_facility_id)
        If facility_returned.Equals(Guid.Empty) Then
            facility_returned = FindFacility("select id from facility where alt_id = @alt_id", "@alt_id", file_facility_id.ToString)
        End If
        If facility_returned.Equals(Guid.Empty) AndAlso facility_name IsNot Nothing AndAlso facility_name.Trim <> "" Then
            facility_returned = FindFacility("select id from facility where party_name = @party_name", "@party_name", facility_name.Trim)
        End If
        If facility_returned.Equals(Guid.Empty) Then
            Return HT4_MERGE_TYPE.FACILITY_NOT_FOUND
        End If
        Return MergeTypeForFacility(facility_returned)
    End Function

    ''' <summary>
    ''' The current facility merges as CURRENT_FACILITY_MERGE; another facility only when the user
    ''' is assigned to it.
    ''' </summary>
    Private Function MergeTypeForFacility(ByVal facility_id As Guid) As HT4_MERGE_TYPE
        If facility_id.Equals(m_facility_id) Then
            Return HT4_MERGE_TYPE.CURRENT_FACILITY_MERGE
        End If
        Dim dsUserFacilities As DataSet = New Login(m_cnn).GetUserFacilities(m_user_id)
        For Each dr As DataRow In dsUserFacilities.Tables(0).Rows
            If New Guid(dr.Item("related_party_id").ToString).Equals(facility_id) Then
                Return HT4_MERGE_TYPE.NON_CURRENT_FACILITY_MERGE
            End If
        Next
        Return HT4_MERGE_TYPE.USER_NO_ACCESS_RIGHTS
    End Function

    Private Function FindFacility(ByVal sql As String, ByVal param_name As String, ByVal param_value As Object) As Guid
        Using cnn As New SqlClient.SqlConnection(m_cnn), cmd As New SqlClient.SqlCommand(sql, cnn)
            cmd.Parameters.AddWithValue(param_name, param_value)
            cnn.Open()
            Dim o As Object = cmd.ExecuteScalar()
            If o Is Nothing OrElse o Is DBNull.Value Then
                Return Guid.Empty
            End If
            Return New Guid(o.ToString)
        End Using
    End Function

End Class
