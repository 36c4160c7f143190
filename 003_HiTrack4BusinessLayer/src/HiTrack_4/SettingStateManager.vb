' Stores and reloads a text blob of settings for one user and one form through two stored
' procedures, keeping the form id and user id as state that every command reuses. SaveState and
' LoadState each open the one shared connection, build their command with PrepareCommand, and
' close the connection before returning. The text is stored as ASCII bytes and read back the same
' way, so anything other than ASCII does not round-trip.
Imports HiTrack_4.BusinessLayer
Namespace Global.HiTrack_4
Public Class SettingStateManager
    Dim formId As Integer
    Dim user_Id As Guid
    Dim connectStr As String
    Dim g_or_f_id As Guid
    ''' <summary>
    ''' Created once in the constructor and shared by SaveState and LoadState, which open and close
    ''' it on every call.
    ''' </summary>
    Dim s As SqlClient.SqlConnection

    Public Sub New(ByVal userId As Guid, ByVal connectStr As String, ByVal formId As Integer)
        Me.formId = formId
        Me.user_Id = userId
        Me.connectStr = connectStr
        s = New SqlClient.SqlConnection(connectStr)
    End Sub
    Public Function SaveState(ByVal existing_Setting_Id As Guid, ByVal settingsObj As Object) As Guid
        s.Open()
        Dim cmd As SqlClient.SqlCommand = PrepareCommand()

        cmd.Parameters.Add(New SqlClient.SqlParameter("@content", SqlDbType.Image))
        ' The value is passed on late-bound, so at run time settingsObj must be something
        ' ASCIIEncoding.GetBytes accepts, such as a String.
        cmd.Parameters("@content").Value = StrToByteArray(settingsObj)

        Dim t As New SqlClient.SqlParameter("@id", SqlDbType.UniqueIdentifier)
        t.Direction = ParameterDirection.InputOutput

        ' With an empty Guid the @id value stays unset, leaving it to the procedure to produce the
        ' id that comes back through the InputOutput direction.
        If Not existing_Setting_Id.Equals(Guid.Empty) Then
            t.Value = existing_Setting_Id
        End If
        cmd.Parameters.Add(t)
        Try
            cmd.Connection = s
            cmd.CommandText = "procInsertOrUpdateFormSetting"
            cmd.CommandType = CommandType.StoredProcedure
            cmd.ExecuteNonQuery()

        Finally
            s.Close()
        End Try
        ' The id is read only after execution, so it carries whatever the procedure wrote back,
        ' whether the existing id or a new one.
        Return New Guid(t.Value.ToString())
    End Function
    Public Function LoadState(ByVal existing_setting_id As Guid) As String
        s.Open()
        Dim content As Byte()
        Dim cmd As SqlClient.SqlCommand = PrepareCommand()


        cmd.Connection = s
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "procGetSettingRequestForForm"

        ' Here an empty id is sent as DBNull, unlike PrepareCommand, which leaves empty ids
        ' without a value.
        If Not (existing_setting_id.Equals(Guid.Empty)) Then
            cmd.Parameters.AddWithValue("@setting_id", existing_setting_id)
        Else
            cmd.Parameters.AddWithValue("@setting_id", DBNull.Value)
        End If

        Dim ds As New DataSet()
        Dim da As New SqlClient.SqlDataAdapter(cmd)
        Try
            da.Fill(ds)
        Catch
            ' A failed fill closes the connection here and rethrows, because the later Finally is
            ' never reached.
            s.Close()
            Throw
        End Try

        Try
            ' Only the first row's content column is read; any further rows are ignored.
            If ((ds.Tables.Count > 0) AndAlso (ds.Tables(0).Rows.Count >= 1)) Then
                If Not ds.Tables(0).Rows(0).IsNull("content") Then
                    content = CType(ds.Tables(0).Rows(0).Item("content"), Byte())
                    Return ByteArrayToStr(content)
                End If
            End If

        Catch ex As Exception

            'InvalidCast Exception
        Finally
            s.Close()
        End Try
        ' The empty string is returned when there are no tables or rows, when content is null, or
        ' when the cast fails and is swallowed.
        Return ""
    End Function
    Public Function getPageId() As Integer
        Return formId
    End Function
    ''' <summary>
    ''' Only the form id and user id change; the connection string and connection stay the same for
    ''' later calls.
    ''' </summary>
    Public Sub refresh(ByVal userID As Guid, ByVal formId As Integer)
        Me.formId = formId
        Me.user_Id = userID
    End Sub

    ''' <summary>
    ''' prepare the command for database transmission
    ''' </summary>
    Private Function PrepareCommand() As SqlClient.SqlCommand
        Dim cmd As New SqlClient.SqlCommand()
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add("@g_or_f_id", SqlDbType.UniqueIdentifier)
        cmd.Parameters.Add("@user_id", SqlDbType.UniqueIdentifier)
        ''add all the parameters to execute the "insert" query.
        If Not (g_or_f_id.Equals(Guid.Empty)) Then
            cmd.Parameters("@g_or_f_id").Value = g_or_f_id
        End If

        If Not (user_Id.Equals(Guid.Empty)) Then
            cmd.Parameters("@user_id").Value = user_Id
        End If
        cmd.Parameters.AddWithValue("@form_id", formId)

        Return cmd
    End Function
    ''' <summary>
    ''' String To Byte Array 
    ''' </summary>
    Private Function StrToByteArray(ByVal Str As Object) As Byte()
        'An encoding class, for converting data to a byte array
        Dim asciiEncoding As New System.Text.ASCIIEncoding()
        ' Characters outside ASCII become '?' (byte 63), so "é" is saved as "?".
        Return asciiEncoding.GetBytes(Str)
    End Function
    ''' <summary>
    ''' byte Array To String 
    ''' </summary>
    Private Function ByteArrayToStr(ByVal dBytes As Byte()) As String
        Dim ascii As New System.Text.ASCIIEncoding()
        Return ascii.GetString(dBytes)
    End Function
End Class
End Namespace
