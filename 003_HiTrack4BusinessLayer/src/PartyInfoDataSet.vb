Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
''' <summary>
''' Fill and both update forms forward to one DacPartyInfo. IsSystemPersonPresent instead runs its
''' own stored procedure call on a new connection built from the saved connection string.
''' </summary>
Public Class PartyInfoDataSet
    Inherits dsPartyInfo

    Private m_DacPartyInfo As DacPartyInfo
    ''' <summary>
    ''' Kept so IsSystemPersonPresent can open a connection without going through the data access
    ''' object.
    ''' </summary>
    Private cnn As String

    ''' <summary>
    ''' Column-name constants for party rows, so callers can index columns without literal strings.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const alt_id As String = "alt_id"
        Public Const party_name As String = "party_name"
        Public Const system_use_type As String = "system_use_type"
        Public Const visibility As String = "visibility"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
    End Class
    Public Sub New(ByVal ConnectionString As String)
        m_DacPartyInfo = New DacPartyInfo(ConnectionString)
        cnn = ConnectionString
    End Sub
    ''' <summary>
    ''' Passes a parameter hashtable with the table names to the data access object's Update,
    ''' whereas Update below sends table names only.
    ''' </summary>
    Public Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPartyInfo.Update(Me, Params, TableNames)
    End Sub 'UpdateWithParams

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacPartyInfo.Fill(Me, Params, TableNames)
    End Sub 'Fill

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacPartyInfo.Update(Me, TableNames)
    End Sub 'Update

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacPartyInfo.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Friend Function IsSystemPersonPresent(ByVal altId As String, ByVal sysUseType As Guid, ByVal facilityId As Guid, ByVal party_id As Guid, ByRef existing_info As String) As Boolean

        Return IsSystemPersonPresent(altId, sysUseType, facilityId, party_id, Nothing, existing_info)
    End Function

    Friend Function IsSystemPersonPresent(ByVal altId As String, ByVal sysUseType As Guid, ByVal facilityId As Guid, ByVal party_id As Guid, ByVal party_name As String, ByRef existing_info As String) As Boolean
        Using cmd As New SqlCommand
        existing_info = String.Empty
        With cmd
            .CommandText = "procIsDupAltId"
            .CommandType = Data.CommandType.StoredProcedure
            .Connection = New SqlConnection(cnn)

            .Parameters.Add(New SqlClient.SqlParameter("@sysUseType", SqlDbType.UniqueIdentifier, 16)).Value = sysUseType
            .Parameters.Add(New SqlClient.SqlParameter("@altId", SqlDbType.VarChar)).Value = altId
            .Parameters.Add(New SqlClient.SqlParameter("@facilityId", SqlDbType.UniqueIdentifier, 16)).Value = facilityId
            .Parameters.Add(New SqlClient.SqlParameter("@id", SqlDbType.UniqueIdentifier, 16)).Value = party_id
            ' A 1000-character VarChar output; whether it comes back NULL decides the result.
            .Parameters.Add(New SqlClient.SqlParameter("@info", SqlDbType.VarChar, 1000, Data.ParameterDirection.Output, False, 10, 0, "", Data.DataRowVersion.Current, Nothing))

            ' A name that is Nothing, empty or all spaces is not sent at all, so the parameter is
            ' simply omitted.
            If Not party_name Is Nothing AndAlso party_name.Trim <> "" Then
                .Parameters.Add(New SqlClient.SqlParameter("@party_name", SqlDbType.VarChar)).Value = party_name
            End If

            Try
            .Connection.Open()
            ' Only the output parameter is read; the scalar result is discarded.
            .ExecuteScalar()
            If Not .Parameters("@info").Value Is DBNull.Value Then
                existing_info = .Parameters("@info").Value.ToString
                .Connection.Close()
                Return True
            Else
                .Connection.Close()
                Return False
            End If
            Finally
                ' Disposes the connection created above even when the call throws; the Using block
                ' disposes only the command.
                .Connection.Dispose()
            End Try
        End With
        End Using

    End Function

End Class
