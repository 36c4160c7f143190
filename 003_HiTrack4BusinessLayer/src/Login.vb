' Checks a user's credentials and account status through the procLogin stored procedure, then
' serves per-user lookups of sites, facilities and access rights, plus per-facility protocols,
' each through its own stored procedure. The only state shared between methods is the connection
' string from the constructor, from which each call builds a fresh SqlConnection. Login reports
' its outcome through ByRef arguments and returns the login data set only when the credentials
' match. The user GUID it yields is the kind of key GetUserSites, GetUserFacilities and
' GetUserAccessRights take.
Imports System.Data.SqlClient
Public Class Login
    ''' <summary>
    ''' Kept only to build a new SqlConnection in each method; no connection is held between calls.
    ''' </summary>
    Dim m_ConnectionString As String
    Public Sub New(ByVal ConnectionString As String)
        m_ConnectionString = ConnectionString
    End Sub
    ''' <summary>
    ''' Outcomes of Login. Every state except Valid_Login and Password_Expired comes with a Nothing
    ''' return; Password_Expired still returns the data set.
    ''' </summary>
    Public Enum LoginStates
        Valid_Login = 0
        Bad_Username_Or_Password = 1
        Account_Expired = 2
        Account_Disabled = 3
        Password_Expired = 4
    End Enum
    ''' <summary>
    ''' ConnectionOpened is True only when procLogin ran without an exception. ErrorMessage is
    ''' filled only when settings fail to load or an exception is caught.
    ''' </summary>
    Public Function Login(ByVal Username As String, ByVal Password As String, ByRef UserId As Guid, ByRef ConnectionOpened As Boolean, ByRef ReturnLoginState As LoginStates, ByRef ErrorMessage As String) As DataSet
        Dim conn As New SqlConnection(m_ConnectionString)
        Dim cmdGetLoginInfo As New SqlCommand("procLogin", conn)
        Dim outputGUID As SqlParameter
        Dim adpt As SqlDataAdapter
        Dim returnDataSet As DataSet
        Dim passwordExpiresAfter As Short = 0
        Dim settingFound As Boolean
        ErrorMessage = String.Empty
        ' Every early exit that does not set another state reports bad credentials.
        ReturnLoginState = LoginStates.Bad_Username_Or_Password
        Dim appSettings As New Settings(m_ConnectionString, Username, 60)
        ' A settings failure is reported as Account_Disabled, and no login query is sent.
        If Not appSettings.LoadData Then
            ErrorMessage = "Could Not Load Settings:" & appSettings.ErrorMessages
            ReturnLoginState = LoginStates.Account_Disabled
            Return Nothing
        End If

        ' An empty or blank setting leaves passwordExpiresAfter at 0, which skips the age check
        ' below. Non-numeric text makes CInt throw here, before the Try, so the exception reaches
        ' the caller.
        Dim strSettingValue As String = appSettings.RequestSettingValue("Password_Expiration_Days", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, settingFound)
        If Not strSettingValue.Trim = String.Empty Then
            passwordExpiresAfter = CInt(strSettingValue)
        End If

        cmdGetLoginInfo.CommandType = CommandType.StoredProcedure

        ' The procedure receives the encoded password, so it must compare against stored values in
        ' the same form.
        Password = Common.encryptPassword(Password)

        Dim param5 As New SqlParameter("@UserName", SqlDbType.VarChar, 50)
        param5.Value = Username
        cmdGetLoginInfo.Parameters.Add(param5)

        Dim param6 As New SqlParameter("@Password", SqlDbType.VarChar, 128)
        param6.Value = Password
        cmdGetLoginInfo.Parameters.Add(param6)

        outputGUID = New SqlParameter("@UserID", SqlDbType.UniqueIdentifier, 16)
        outputGUID.Direction = ParameterDirection.Output
        cmdGetLoginInfo.Parameters.Add(outputGUID)

        Try
            conn.Open()
            adpt = New SqlDataAdapter(cmdGetLoginInfo)
            returnDataSet = New DataSet
            adpt.Fill(returnDataSet, "LoginInfo")

            ' The output parameter is DBNull when no user matched; that becomes Guid.Empty, which
            ' is then treated as a failed login.
            If Not outputGUID.Value.Equals(DBNull.Value) Then
                UserId = outputGUID.Value
            Else
                UserId = Guid.Empty
            End If

            ' The filled DataSet is disconnected, so the checks below need no open connection.
            conn.Close()
            conn.Dispose()
            ConnectionOpened = True

            ReturnLoginState = LoginStates.Valid_Login

            If UserId.Equals(Guid.Empty) Then
                ReturnLoginState = LoginStates.Bad_Username_Or_Password
                Return Nothing
            End If

            Dim r As DataRow
            ' Rows(0) throws if the first table is empty. The Catch then reports
            ' Bad_Username_Or_Password.
            r = returnDataSet.Tables(0).Rows(0)
            ' The comparison is case-insensitive, and only "N" disables the account; any other
            ' value passes.
            If r.Item("active").ToString.ToUpper = "N" Then
                ReturnLoginState = LoginStates.Account_Disabled
                Return Nothing
            End If
            If Not r.Item("password_expiration_date").Equals(DBNull.Value) Then
                Dim expireDate As Date = CDate(r.Item("password_expiration_date"))
                ' Both sides are date-only, so an expiry date equal to today already counts as
                ' expired.
                If expireDate.Date <= DateTime.Now.Date Then
                    ReturnLoginState = LoginStates.Account_Expired
                    Return Nothing
                End If
            End If

            If Not r.Item("password_changed_datetime").Equals(DBNull.Value) Then
                ' A changed-time exactly equal to the fixed 1900 value sets Password_Expired, but
                ' the age check still runs and the data set is still returned.
                If r.Item("password_changed_datetime").Equals(New DateTime(1900, 1, 1)) Then
                    ReturnLoginState = LoginStates.Password_Expired
                End If

                If passwordExpiresAfter > 0 Then
                    Dim passwordValidTill As Date
                    ' Example: a password changed on day D at 10:00 with a 30-day setting is valid
                    ' until D+30 at 10:00. Because it is compared with today's midnight,
                    ' Password_Expired first appears on day D+31.
                    passwordValidTill = CDate(r.Item("password_changed_datetime")).AddDays(passwordExpiresAfter)

                    If passwordValidTill <= Date.Now.Date Then
                        ReturnLoginState = LoginStates.Password_Expired
                    End If
                End If
            End If

            Return returnDataSet

        Catch ex As Exception
            ' Any failure inside the Try, including a failed connection, is reported as bad
            ' credentials with the full exception text appended.
            conn.Dispose()
            ConnectionOpened = False
            ReturnLoginState = LoginStates.Bad_Username_Or_Password
            ErrorMessage &= ex.ToString
            Return Nothing
        End Try
    End Function

#Region "Get Functions"
    ''' <summary>
    ''' The contact role GUID is fixed. Fill opens the closed connection itself and closes it again,
    ''' and the rows go into a table named "sites".
    ''' </summary>
    Public Function GetUserSites(ByRef UserId As Guid) As DataSet
        Dim conn As New SqlConnection(m_ConnectionString)
        Dim command As New SqlCommand
        With command
            .CommandText = "procGetUserSites"
            .CommandType = CommandType.StoredProcedure

            .Parameters.Add(New SqlParameter("@subject_id", SqlDbType.UniqueIdentifier, 16))
            .Parameters.Add(New SqlParameter("@contact_role_type", SqlDbType.UniqueIdentifier, 16))

            .Parameters("@subject_id").Value = UserId
            .Parameters("@contact_role_type").Value = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59655")

            .Connection = conn
        End With

        Dim adpt As New SqlDataAdapter(command)
        Dim returnDataSet As New DataSet
        adpt.Fill(returnDataSet, "sites")

        Return returnDataSet
    End Function
    ''' <summary>
    ''' Follows the same pattern as GetUserSites, with the same fixed role GUID, but fills a table
    ''' named "facilities".
    ''' </summary>
    Public Function GetUserFacilities(ByRef UserId As Guid) As DataSet
        Dim conn As New SqlConnection(m_ConnectionString)
        Dim command As New SqlCommand
        Dim dataSet As New DataSet
        With command
            .CommandText = "procGetUserFacilities"
            .CommandType = CommandType.StoredProcedure

            .Parameters.Add(New SqlParameter("@subject_id", SqlDbType.UniqueIdentifier, 16))
            .Parameters.Add(New SqlParameter("@contact_role_type", SqlDbType.UniqueIdentifier, 16))

            .Parameters("@subject_id").Value = UserId
            .Parameters("@contact_role_type").Value = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59655")

            .Connection = conn
        End With

        Dim adpt As New SqlDataAdapter(command)
        dataSet = New DataSet
        adpt.Fill(dataSet, "facilities")
        Return dataSet
    End Function
    ''' <summary>
    ''' Unlike the site and facility lookups, this passes only the user id, and it fills a table
    ''' named "access_rights".
    ''' </summary>
    Public Function GetUserAccessRights(ByRef UserId As Guid) As DataSet
        Dim conn As New SqlConnection(m_ConnectionString)
        Dim command As New SqlCommand
        Dim dataset As New DataSet
        With command
            .CommandText = "procGetUserAccessRights"
            .CommandType = CommandType.StoredProcedure

            .Parameters.Add(New SqlParameter("@user_id", SqlDbType.UniqueIdentifier, 16))

            .Parameters("@user_id").Value = UserId

            .Connection = conn
        End With

        Dim adpt As New SqlDataAdapter(command)
        adpt.Fill(dataset, "access_rights")

        Return dataset
    End Function
    ''' <summary>
    ''' Opens the connection explicitly; the Finally block closes it even when Fill throws, and the
    ''' exception still reaches the caller.
    ''' </summary>
    Public Function GetFacilityProtocols(ByRef FacilityID As Guid) As DataSet
        Dim conn As New SqlConnection(m_ConnectionString)
        Dim cmdGetProtocols As New SqlCommand("procGetFacilityProtocols", conn)
        Dim dataset As New DataSet
        With cmdGetProtocols
            .CommandType = CommandType.StoredProcedure

            .Parameters.Add(New SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16))

            .Parameters("@facility_id").Value = FacilityID

            .Connection = conn
        End With

        Dim adpt As New SqlDataAdapter(cmdGetProtocols)

        conn.Open()
        Try
            adpt.Fill(dataset, "ht_protocols")
        Finally
            conn.Close()
        End Try

        Return dataset
    End Function
#End Region

End Class
