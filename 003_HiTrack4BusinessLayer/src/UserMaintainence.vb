''' <summary>
''' Manages user accounts, user groups, group access rights and a user's facility roles in a SQL
''' Server database. Most operations build a fresh typed dataset, tag it with the current user and
''' timeout through SetSessionVariables, fill it by key, change rows and call Update. Other
''' operations run stored procedures or SQL text directly through SqlClient. The connection string,
''' user name and timeout given to the constructor are the only shared state. EditUser chains the
''' rename and expiration changes with facility grants and revokes, and DeleteUserGroup removes a
''' group's rights and members before the group row.
''' </summary>
Public Class UserMaintainence

	Dim m_ConnectionString As String
	Dim m_current_user As String
	Dim m_dbtimeout As Int16
	''' <summary>
	''' Used only by CheckForExistingUserName, which reads the user table out of the settings data
	''' to find duplicate names.
	''' </summary>
	Dim Settings As Settings

	Public Sub New(ByVal ConnectionString As String, ByVal current_user_name As String, ByVal db_timeout As Int16)
		m_ConnectionString = ConnectionString
		m_dbtimeout = db_timeout
		m_current_user = current_user_name
		' Settings gets the same connection, user and timeout, so the duplicate-name check reads
		' the same database the updates write to.
		Settings = New Settings(ConnectionString, current_user_name, db_timeout)
	End Sub

	Public Sub ChangeUserPassword(ByVal id As Guid, ByVal newPassword As String)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		' The blank check comes before any database read, so an empty password fails without a
		' query.
		If newPassword.Equals(String.Empty) Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("Password must not be blank!")
		End If
		' Exactly one row must come back; zero rows means the id is unknown and the method throws
		' before anything is written.
		da.Fill(Common.Hash("id", id))
		If Not da.Tables("HTUser").Rows.Count = 1 Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.UserDoesNotExist("The user - " & id.ToString & " - does not exist.")
		End If
		' The encrypted form is compared with the stored value, so reuse is caught only when
		' encrypting the same text gives the same stored string.
		newPassword = HiTrack_4.BusinessLayer.Common.encryptPassword(newPassword)
		If da.Tables("HTUser").Rows(0)("password").ToString() = newPassword Then
			Throw New Exception("New password cannot be the same as the old password!")
		End If
		da.ModifyRow(id, "HTUser", Common.Hash("password", newPassword))
		da.Update()
	End Sub

	Public Sub ChangeUserUsername(ByVal id As Guid, ByVal NewUsername As String)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		If NewUsername.Equals(String.Empty) Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("User name must not be blank!")
		End If
		' The user row is loaded only after the blank check, and must match exactly one row before
		' the name is tested for duplicates.
		da.Fill(Common.Hash("id", id))

		If Not da.Tables("HTUser").Rows.Count = 1 Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.UserDoesNotExist("The user - " & id.ToString & " - does not exist.")
		End If

		' Passing the user's own id lets a user keep or re-enter his current name: the matching
		' row carries the same id and the check returns without throwing.
		CheckForExistingUserName(NewUsername, id)
		da.ModifyRow(id, "HTUser", Common.Hash("username", NewUsername))
		da.Update()
	End Sub

	Public Sub ChangeUserActivity(ByVal id As Guid, ByVal Active As Boolean)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)

		' The Boolean is stored as a one-character flag, with True written as "Y" and False as
		' "N".
		Dim activeYN As Char = "N"
		If Active = True Then
			activeYN = "Y"
		End If

		da.Fill(Common.Hash("id", id))

		If Not da.Tables("HTUser").Rows.Count = 1 Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.UserDoesNotExist("The user - " & id.ToString & " - does not exist.")
		End If

		da.ModifyRow(id, "HTUser", Common.Hash("active", activeYN))
		da.Update()
	End Sub

	Public Sub ChangeUserAccountExpiration(ByVal id As Guid, ByVal PasswordExpiration As Date)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)

		da.Fill(Common.Hash("id", id))

		If Not da.Tables("HTUser").Rows.Count = 1 Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.UserDoesNotExist("The user - " & id.ToString & " - does not exist.")
		End If

		' When Common.IsNullDate reports the date as null, the column is written as Nothing, which
		' clears any expiration instead of storing a placeholder date.
		If Common.IsNullDate(PasswordExpiration) Then
			da.ModifyRow(id, "HTUser", Common.Hash("password_expiration_date", Nothing))
		Else
			da.ModifyRow(id, "HTUser", Common.Hash("password_expiration_date", PasswordExpiration))
		End If

		da.Update()
	End Sub

	''' <summary>
	''' Only rows whose password_changed_datetime is null are touched, and they get the server's
	''' current time, so running it again leaves rows that already have a value unchanged.
	''' </summary>
	Public Sub SetPasswordExpirationForExistingUsers()
		Dim conn As New SqlClient.SqlConnection(m_ConnectionString)
		Dim cmd As New SqlClient.SqlCommand( _
		 "update HT_User set password_changed_datetime = GETDATE() where password_changed_datetime is null", _
		conn)
		cmd.CommandType = CommandType.Text
		conn.Open()
		Try
			cmd.ExecuteNonQuery()
		Finally
			conn.Close()
		End Try
	End Sub

	Private Function CheckParameters(ByVal Username As String, ByVal Password As String) As Boolean
		' Throws when either value is empty or the password has fewer than 8 characters. For
		' example, "abc1234" with 7 characters is rejected and "abc12345" with 8 passes. The
		' duplicate-name check then runs with no id, so any existing match throws.
		If ((Username.Equals(String.Empty)) OrElse (Password.Equals(String.Empty))) OrElse (Password.Length < 8) Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.IllegalParameterException("User name and password must not be blank!")
		End If
		CheckForExistingUserName(Username)
	End Function

	Public Sub CheckForExistingUserName(ByVal Username As String, Optional ByVal editingthisID As Guid = Nothing)
		Dim ds As New DataSet
		' The settings are reloaded on every call, so a name saved a moment earlier is seen.
		Settings.LoadData()

		ds = Settings.GetAllSettingsDataSet()
		' Single quotes are doubled for the DataTable filter, so ab'c becomes 'ab''c' and is
		' treated as one literal.
		Dim drs() As DataRow = ds.Tables("HTUser").Select("username = '" & Username.Replace("'", "''") & "'")
		If drs.Length > 0 Then
			' An omitted id defaults to Guid.Empty, so when creating a user any match is a
			' duplicate. When editing, the first matching row is compared with the id being
			' edited.
			If Not editingthisID.Equals(Guid.Empty) Then
				If CType(drs(0)("id"), Guid) = editingthisID Then
					Exit Sub
				End If
			End If
			Throw New HiTrack_4.BusinessLayer.Exceptions.DuplicateEntryException(" User name " & Username & " is already being used.  Please select a different user name.")
		End If
	End Sub

	Public Sub CreateUser(ByVal id As Guid, ByVal Username As String, ByVal Password As String, ByVal PasswordExpiration As DateTime, ByVal Active As Boolean, ByVal site_id As Guid, ByVal facilities() As Guid)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)

		Dim activeYN As Char = "N"
		' Validation and the duplicate check run before any row is built, so a bad name or
		' password writes nothing.
		CheckParameters(Username, Password)

		If Active = True Then
			activeYN = "Y"
		End If
		Dim h As Hashtable = Common.Hash("id", id, "username", Username, "password", Common.encryptPassword(Password), "active", activeYN)
		If site_id <> Guid.Empty Then
			h.Add("known_to_site_id", site_id)
		End If

		' 1900-01-01 acts as the "no expiration" value, so in that case the column is left out of
		' the new row.
		If PasswordExpiration <> New DateTime(1900, 1, 1) Then
			h.Add("password_expiration_date", PasswordExpiration)
		End If

		' The user row is saved before the facility roles are created, outside any transaction. If
		' a later procedure call fails, the user stays with only the facilities already inserted.
		da.AddRow("HTUser", h)
		da.Update("HTUser")

		Dim myCommand As New SqlClient.SqlCommand
		With myCommand
			.CommandText = "procContact_RoleCreateForParty"
			.CommandType = CommandType.StoredProcedure
			.Connection = New SqlClient.SqlConnection(m_ConnectionString)
			With .Parameters
				.Add("@contact_id", SqlDbType.UniqueIdentifier, 16)
				.Add("@for_party_id", SqlDbType.UniqueIdentifier, 16)
				.Add("@contact_role_type", SqlDbType.UniqueIdentifier, 16)
				.Add("@role_start", SqlDbType.DateTime)
			End With

			.Parameters("@contact_id").Value = id
			' Every facility gets the same fixed role-type Guid and the same start time. Only
			' @for_party_id changes inside the loop.
			.Parameters("@contact_role_type").Value = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59655")
			.Parameters("@role_start").Value = Date.Now()
			.Connection.Open()
		End With

		Dim iFacility As Integer
		Try
			' One open connection serves every facility. An empty array runs no calls, and the
			' Finally block closes the connection even when a call throws.
			For iFacility = 0 To facilities.Length - 1
				With myCommand
					.Parameters("@for_party_id").Value = facilities(iFacility)
					.ExecuteNonQuery()
				End With
			Next
		Finally
			myCommand.Connection.Close()
		End Try

	End Sub

	''' <summary>
	''' Saves an edited user: user name, account expiration, and the facilities he may work in.
	''' Facilities in facilities_checked are granted when he lacks them; those in
	''' facilities_unchecked are revoked when he has them.
	''' </summary>
	Public Sub EditUser(ByVal id As Guid, ByVal Username As String, ByVal PasswordExpiration As DateTime, ByVal chgUser As String, ByVal facilities_checked() As Guid, ByVal facilities_unchecked() As Guid)
		' The rename runs first and throws if the user is missing or the name is taken, so no
		' facility changes happen in those cases.
		ChangeUserUsername(id, Username)
		ChangeUserAccountExpiration(id, PasswordExpiration)

		Dim current As New List(Of Guid)
		' The user's current facility ids come from the related_party_id column and decide which
		' grants and revokes are actually needed.
		For Each dr As DataRow In New Login(m_ConnectionString).GetUserFacilities(id).Tables(0).Rows
			current.Add(New Guid(dr.Item("related_party_id").ToString))
		Next
		Dim toAdd As New List(Of Guid)
		For Each f As Guid In facilities_checked
			If Not current.Contains(f) Then toAdd.Add(f)
		Next
		' Only missing facilities are granted, all through one transaction in the array overload.
		' A False result means that batch was rolled back, and it is raised as an exception.
		If toAdd.Count > 0 AndAlso Not AddFacilityRightForUser(id, toAdd.ToArray, chgUser) Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException("The facilities could not be granted to the user - " & id.ToString)
		End If

		Using cmd As New SqlClient.SqlCommand("delete from contact_role where contact_id = @contact_id and for_party_id = @for_party_id and contact_role_type = @contact_role_type", New SqlClient.SqlConnection(m_ConnectionString))
			cmd.Parameters.Add("@contact_id", SqlDbType.UniqueIdentifier).Value = id
			cmd.Parameters.Add("@for_party_id", SqlDbType.UniqueIdentifier)
			' Revokes delete only contact_role rows with the Employee role type for this user, so
			' any other role the user holds for a facility stays.
			cmd.Parameters.Add("@contact_role_type", SqlDbType.UniqueIdentifier).Value = New Guid(StaticData.ContactRoleType.Employee)
			cmd.Connection.Open()
			Try
				For Each f As Guid In facilities_unchecked
					' A facility is deleted only if the user currently holds it; unchecked
					' facilities the user never had cost no database call.
					If current.Contains(f) Then
						cmd.Parameters("@for_party_id").Value = f
						cmd.ExecuteNonQuery()
					End If
				Next
			Finally
				cmd.Connection.Close()
			End Try
		End Using
	End Sub

	Public Sub DeleteUser(ByVal id As Guid)
		Dim da As New HTUserDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)

		' Loading the row before the memberships are removed gives DeleteRow a row to mark once
		' the links are gone.
		da.Fill(Common.Hash("id", id))

		'the following two lines of code get us past the foreign key constraint that was causing problems - we should still be catching orphans
		Dim ad_uig As New SqlClient.SqlDataAdapter("procHTUserInUGroupDelete '" & id.ToString & "'", m_ConnectionString)
		Dim ds_uig As New DataSet
		ad_uig.Fill(ds_uig, "HT_User_In_User_Group")

		da.DeleteRow(id, "HTUser")
		da.Update("HTUser")
	End Sub

	Public Function ForceUserToChangePasswordNextTime(ByVal id As Guid) As Boolean
		Dim retVal As Boolean

		' Writes the fixed date 1900-01-01 into password_changed_datetime.
		Dim strSQL As String = "Update HT_User set password_changed_datetime='1/1/1900' "
		' With Guid.Empty no WHERE clause is added, so every row in HT_User is updated.
		If (Not id.Equals(Guid.Empty)) Then
			strSQL += "where id='" & id.ToString & "'"
		End If

		' Runs with a fixed 30-second timeout rather than the instance timeout, and returns True
		' when at least one row was affected. For a single id that does not exist, 0 rows gives
		' False.
		retVal = (Common.ExecuteCommand(m_ConnectionString, strSQL, 30) > 0)

		If retVal = True Then
			Return True
		Else : Return False
		End If

	End Function

#Region "Facility Rights for User"

	Public Function AddFacilityRightForUser(ByVal UserID As Guid, ByVal FacilityID As Guid, ByVal chgUser As String) As Boolean
		Dim myCommand As SqlClient.SqlCommand = Nothing
		Dim myTran As SqlClient.SqlTransaction = Nothing
		Try

			myCommand = New SqlClient.SqlCommand
			With myCommand
				.CommandText = "procContact_RoleCreateForParty"
				.CommandType = CommandType.StoredProcedure
				.Connection = New SqlClient.SqlConnection(m_ConnectionString)
				.Connection.Open()
				' The insert runs inside a named transaction, and the rollback below uses the same
				' name.
				myTran = .Connection.BeginTransaction("UserKnownToFacility")
				.Transaction = myTran
				.Parameters.Add(New SqlClient.SqlParameter("@for_party_id", SqlDbType.UniqueIdentifier, 16)).Value = FacilityID
				.Parameters.Add(New SqlClient.SqlParameter("@contact_id", SqlDbType.UniqueIdentifier, 16)).Value = UserID
				.Parameters.Add(New SqlClient.SqlParameter("@role_start", SqlDbType.DateTime)).Value = Now()
				.Parameters.Add(New SqlClient.SqlParameter("@contact_role_type", SqlDbType.UniqueIdentifier, 16)).Value = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59655")
				.Parameters.Add(New SqlClient.SqlParameter("@change_user_id", SqlDbType.VarChar, 30)).Value = chgUser
				.ExecuteNonQuery()
				.Parameters.Clear()
				.Transaction.Commit()
			End With
		Catch ex As Exception
			' If the failure came before the transaction existed, for example while opening the
			' connection, the original exception propagates. Otherwise the work is rolled back and
			' False is returned.
			If myTran Is Nothing Then
				Throw
			End If
			Try
				myTran.Rollback("UserKnownToFacility")
			Catch ex1 As Exception
				Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException(ex1.Message & " - Could not rollback.")
			End Try
			Return False
		Finally
			' The connection is closed and the transaction disposed whether the insert committed,
			' rolled back or threw.
			myCommand.Connection.Close()
			If myTran IsNot Nothing Then
				myTran.Dispose()
			End If
		End Try
		Return True
	End Function

	Public Function AddFacilityRightForUser(ByVal UserID As Guid, ByVal FacilityIDs() As Guid, ByVal chgUser As String) As Boolean
		Dim myCommand As SqlClient.SqlCommand = Nothing
		Dim iFacility As Integer
		Dim myTran As SqlClient.SqlTransaction = Nothing
		Try

			myCommand = New SqlClient.SqlCommand
			With myCommand
				.CommandText = "procContact_RoleCreateForParty"
				.CommandType = CommandType.StoredProcedure
				.Connection = New SqlClient.SqlConnection(m_ConnectionString)
				.Connection.Open()
				myTran = .Connection.BeginTransaction("UserKnownToFacility")
				.Transaction = myTran
				' Parameters are re-added on each pass and cleared after each call, so every call
				' carries exactly one facility. All inserts share one transaction: if the second
				' of three fails, the rollback leaves none of them saved and the method returns
				' False. An empty array commits nothing and returns True.
				For iFacility = 0 To FacilityIDs.Length - 1
					.Parameters.Add(New SqlClient.SqlParameter("@for_party_id", SqlDbType.UniqueIdentifier, 16)).Value = FacilityIDs(iFacility)
					.Parameters.Add(New SqlClient.SqlParameter("@contact_id", SqlDbType.UniqueIdentifier, 16)).Value = UserID
					.Parameters.Add(New SqlClient.SqlParameter("@role_start", SqlDbType.DateTime)).Value = Now()
					.Parameters.Add(New SqlClient.SqlParameter("@contact_role_type", SqlDbType.UniqueIdentifier, 16)).Value = New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59655")
					.Parameters.Add(New SqlClient.SqlParameter("@change_user_id", SqlDbType.VarChar, 30)).Value = chgUser

					.ExecuteNonQuery()
					.Parameters.Clear()
				Next
				.Transaction.Commit()
			End With
		Catch ex As Exception
			If myTran Is Nothing Then
				Throw
			End If
			Try
				myTran.Rollback("UserKnownToFacility")
			Catch ex1 As Exception
				Throw New HiTrack_4.BusinessLayer.Exceptions.HiTrackException(ex1.Message & " - Could not rollback.")
			End Try
			Return False
		Finally
			myCommand.Connection.Close()
			If myTran IsNot Nothing Then
				myTran.Dispose()
			End If
		End Try
		Return True
	End Function

#End Region

#Region "HTUser"

	''' <summary>
	''' Default indexer: each read builds and fills a new dataset for the given user id, so callers
	''' never share cached data.
	''' </summary>
	Default Public ReadOnly Property HTUser(ByVal id As Guid) As HTUserDataSet
		Get
			Dim da As New HTUserDataSet(m_ConnectionString)
			da.SetSessionVariables(m_current_user, m_dbtimeout)
			da.Fill(Common.Hash("id", id))

			Return da
		End Get
	End Property

	Public ReadOnly Property HTUsers() As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procAllHTUserList", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "HTUser")

			Return ds
		End Get
	End Property
	Public ReadOnly Property HTUsersWithSameFacilityAccessAsCurrentUser(ByVal UserID As Guid, ByVal IncludeAdmins As Boolean) As DataSet
		Get
			' The Boolean is sent as the text "Y" or "N" as the procedure's second argument.
			Dim da As New SqlClient.SqlDataAdapter("procHTUsersWithSameFacilityAccessAsCurrentUser '" + UserID.ToString + "', '" & IIf(IncludeAdmins = True, "Y", "N") & "'", m_ConnectionString)

			Dim ds As New DataSet
			da.Fill(ds, "HTUser")

			Return ds
		End Get
	End Property

#End Region

#Region "User Group"

	Public ReadOnly Property UserGroup(ByVal id As Guid) As UserGroupDataSet
		Get
			Dim da As New UserGroupDataSet(m_ConnectionString)
			da.SetSessionVariables(m_current_user, m_dbtimeout)
			da.Fill(Common.Hash("id", id))
			Return da
		End Get
	End Property

	Public ReadOnly Property UserGroups() As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procAllUserGroupList", m_ConnectionString)
			Dim ds As New DataSet
			' The group list is stored under the table name "procUserGroupList". The
			' UserGroupDataSet calls in this class use the same name.
			da.Fill(ds, "procUserGroupList")
			Return ds
		End Get
	End Property

	Public ReadOnly Property UserGroupsWithoutSystemAdminRights() As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procUserGroupsWithoutSystemAdminRights", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "procUserGroupList")
			Return ds
		End Get
	End Property

	Public ReadOnly Property AccessRights() As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procAllAccessRights", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "Access_Rights")
			Return ds
		End Get
	End Property

	Public ReadOnly Property AccessRights(ByVal user_group_id As Guid) As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procAccessRights '" + user_group_id.ToString + "'", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "Access_Rights")
			Return ds
		End Get
	End Property

	Public ReadOnly Property NotAccessRights(ByVal user_group_id As Guid) As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procNotAccessRights '" + user_group_id.ToString + "'", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "Access_Rights")
			Return ds
		End Get
	End Property

	Public ReadOnly Property UserGroupHTUsers(ByVal user_group_id As Guid) As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procUserGroupHTUsers '" + user_group_id.ToString + "'", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "HTUser")
			Return ds
		End Get
	End Property

	Public ReadOnly Property NotUserGroupHTUsers(ByVal user_group_id As Guid) As DataSet
		Get
			Dim da As New SqlClient.SqlDataAdapter("procNotUserGroupHTUsers '" + user_group_id.ToString + "'", m_ConnectionString)
			Dim ds As New DataSet
			da.Fill(ds, "HTUser")
			Return ds
		End Get
	End Property

	Public Function CreateUserGroup(ByVal Description As String) As Guid
		Dim da As New UserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		' The id is fetched before the row is built and returned to the caller, so the caller can
		' link rights and users to the new group.
		Dim id As Guid = BaseDataSet.GetNextGuid(m_ConnectionString)
		da.AddRow("procUserGroupList", Common.Hash("id", id, "description", Description))
		da.Update("procUserGroupList")
		Return id
	End Function

	Public Sub DeleteUserGroup(ByVal id As Guid)
		Dim da As New UserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("id", id))

		Dim ds As DataSet
		Dim i As Integer
		'delete children
		ds = AccessRights(id)
		For i = 0 To ds.Tables("Access_Rights").Rows.Count - 1
			RemoveAccessRightFromUserGroup(id, CType(ds.Tables("Access_Rights").Rows(i)("id"), Guid))
		Next
		ds = UserGroupHTUsers(id)
		For i = 0 To ds.Tables("HTUser").Rows.Count - 1
			RemoveHTUserFromUserGroup(CType(ds.Tables("HTUser").Rows(i)("id"), Guid), id)
		Next

		da.DeleteRow(id, "procUserGroupList")
		da.Update("procUserGroupList")
	End Sub

	Public Function GetGroupsForUser(ByVal usr As Guid) As DataSet
		Dim myCommand As New SqlClient.SqlCommand

		With myCommand
			.Connection = New SqlClient.SqlConnection(m_ConnectionString)
			.CommandType = CommandType.StoredProcedure
			.CommandText = "procGroupsForUser"
			.Parameters.AddWithValue("@user_id", usr)

		End With

		' The command's connection is never opened here, so the adapter's Fill opens it and closes
		' it again.
		Dim mydataadapter As New SqlClient.SqlDataAdapter
		With mydataadapter
			.SelectCommand = myCommand
		End With

		Dim ds As New DataSet

		mydataadapter.Fill(ds, "HT_User_In_User_Group")
		Return ds


	End Function

	Public Sub ChangeUserGroupDescription(ByVal id As Guid, ByVal Description As String)
		Dim da As New UserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)

		da.Fill(Common.Hash("id", id))

		' Exactly one group row must be found before the description is changed.
		If Not da.Tables("procUserGroupList").Rows.Count = 1 Then
			Throw New HiTrack_4.BusinessLayer.Exceptions.UserGroupDoesNotExist("The user group - " & id.ToString & " - does not exist.")
		End If

		da.ModifyRow(id, "procUserGroupList", Common.Hash("description", Description))
		da.Update()
	End Sub

#End Region

#Region "User Group Possesses Access Right"

	Public Function UserGroupPossessesAccessRight(ByVal UserGroup As Guid, ByVal AccessRight As Guid) As Boolean
		Dim da As New UserGroupPossessesAccessRightDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("user_group_id", UserGroup, "access_right_id", AccessRight), "User_Group_Possesses_Access_Right")
		' True only when exactly one link row exists for the pair.
		If da.Tables("User_Group_Possesses_Access_Right").Rows.Count = 1 Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Sub RemoveAccessRightFromUserGroup(ByVal UserGroup As Guid, ByVal AccessRight As Guid)
		Dim da As New UserGroupPossessesAccessRightDataSet(m_ConnectionString)
		Dim ba(1) As Object

		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("user_group_id", UserGroup, "access_right_id", AccessRight), "User_Group_Possesses_Access_Right")

		If da.Tables("User_Group_Possesses_Access_Right").Rows.Count = 1 Then
			' The delete key is passed in the order group then access right, matching the two key
			' columns.
			ba(0) = UserGroup
			ba(1) = AccessRight
			da.DeleteRow(ba, "User_Group_Possesses_Access_Right")
			da.Update("User_Group_Possesses_Access_Right")
		End If
	End Sub

	Public Sub AddAccessRightToUserGroup(ByVal UserGroup As Guid, ByVal AccessRight As Guid)
		Dim da As New UserGroupPossessesAccessRightDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("user_group_id", UserGroup, "access_right_id", AccessRight), "User_Group_Possesses_Access_Right")
		' A link is added only when none exists, so calling this twice for the same pair writes a
		' single row.
		If da.Tables("User_Group_Possesses_Access_Right").Rows.Count = 0 Then
			da.AddRow("User_Group_Possesses_Access_Right", Common.Hash("user_group_id", UserGroup, "access_right_id", AccessRight))
			da.Update("User_Group_Possesses_Access_Right")
		End If
	End Sub

#End Region

#Region "HTUser In User Group"

	Public Function HTUserInUserGroup(ByVal HTUser As Guid, ByVal UserGroup As Guid) As Boolean
		Dim da As New HTUserInUserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("ht_user_id", HTUser, "user_group_id", UserGroup), "HT_User_In_User_Group")
		If da.Tables("HT_User_In_User_Group").Rows.Count = 1 Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Sub RemoveHTUserFromUserGroup(ByVal HTUser As Guid, ByVal UserGroup As Guid)
		Dim ba(1) As Object
		Dim da As New HTUserInUserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("ht_user_id", HTUser, "user_group_id", UserGroup), "HT_User_In_User_Group")
		If da.Tables("HT_User_In_User_Group").Rows.Count = 1 Then
			' The delete key is passed in the order user then group, matching the two key columns.
			ba(0) = HTUser
			ba(1) = UserGroup
			da.DeleteRow(ba, "HT_User_In_User_Group")
			da.Update("HT_User_In_User_Group")
		End If
	End Sub

	Public Sub AddHTUserToUserGroup(ByVal HTUser As Guid, ByVal UserGroup As Guid)
		Dim da As New HTUserInUserGroupDataSet(m_ConnectionString)
		da.SetSessionVariables(m_current_user, m_dbtimeout)
		da.Fill(Common.Hash("ht_user_id", HTUser, "user_group_id", UserGroup), "HT_User_In_User_Group")
		' Adds the membership only when it is missing, so repeated calls leave one link row.
		If da.Tables("HT_User_In_User_Group").Rows.Count = 0 Then
			da.AddRow("HT_User_In_User_Group", Common.Hash("ht_user_id", HTUser, "user_group_id", UserGroup))
			da.Update("HT_User_In_User_Group")
		End If
	End Sub

#End Region


End Class
