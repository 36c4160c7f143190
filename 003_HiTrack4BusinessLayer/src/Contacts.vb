' Keeps the contact roles of one party (a baby in mode "B", a facility in mode "F") in a
' ContactsDataSet, and saves them back. LoadData clears and refills the dataset for
' mgidForPartyID, then rebuilds four RoleGroup tables of selectable roles. The UI marks rows "Y"
' or "N" in those tables, and SaveSelectedRolesForContact turns the marks into added or ended role
' rows. StartTrans holds back the per-row saves so that FinishTrans can write every change in one
' Update. In baby mode each successful save also recomputes the baby's primary care provider and
' primary contact.
Option Explicit On

Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.Exceptions
Public Class Contacts

	''' <summary>
	''' Relation mode codes; only RelationModeBaby is tested here, and it makes SaveData recompute
	''' the baby's computed contacts.
	''' </summary>
	Private Const RelationModeBaby As String = "B"
	Private Const RelationModeFacility As String = "F"

	Private mstrConnectString As String
	Protected mstrEntityName As String
	Protected mgidForPartyID As Guid
	''' <summary>
	''' Passed to Fill as "relation_for"; stays Nothing when the single-argument constructor is
	''' used, so SaveData then skips the baby update.
	''' </summary>
	Private mstrRelationMode As String
	Private mstrShowSystemUseContacts As String

	'Property holds any error messages that need to be passed back to the UI
	Private mstrMessages As String

	'Connection property to provide access to the SQLConnection object
	'Created because the baClient connection was out of scope and retained
	'By the system too long.
	Protected WithEvents cnnHT4 As SqlConnection

	''' <summary>
	''' Holds the role list table, Contact_Role_Types and RoleGroup1 to RoleGroup4; every method
	''' here reads and writes through this one instance.
	''' </summary>
	Protected mdsContacts As ContactsDataSet
	''' <summary>
	''' While True, AddContactRole and ModifyContactRole only change rows in memory and leave the
	''' database write to FinishTrans.
	''' </summary>
	Protected mblnTransInProgress As Boolean

	Public Sub StartTrans()
		'Set the Transaction flag so error procedures stop redieing
		mblnTransInProgress = True
	End Sub

	''' <summary>
	''' Clears the flag first, so later single-row calls save at once again, then writes all pending
	''' rows of the role list table in one call; any error text is appended to strMessage.
	''' </summary>
	Public Function FinishTrans(ByRef strMessage As String) As Boolean
		'Turn off error trapping logic, commit the update and turn trapping back on
		'Pupose of this rout is to ensure a no error condition
		Dim blnWorkSpaceStatus As Boolean
		Dim strWorkMsg As String = String.Empty

		mblnTransInProgress = False
		blnWorkSpaceStatus = SaveData(strWorkMsg, "procContact_RoleListForParty")
		strMessage = strMessage & strWorkMsg
		Return blnWorkSpaceStatus
	End Function

	Public Sub StopTrans()
		'Set the Transaction flag so error procedures can proceed normaly
		'Called when we detect an eror in the AddContactRole function
		'Because the rest of the assignments MUST be stopped.
		mblnTransInProgress = False
	End Sub

	''' <summary>
	''' Clear, refill and rebuild role groups must run in this order, because RefreshRoles reads
	''' Contact_Role_Types as loaded by FillDataSet.
	''' </summary>
	Public Sub LoadData()
		ClearTables()
		FillDataSet()
		RefreshRoles()
	End Sub
	Public Sub LoadData(ByVal gidForPartyID As Guid)
		LoadData(gidForPartyID, True)
	End Sub

	''' <summary>
	''' Pass False for boolForUIRoleGroups to skip rebuilding the RoleGroup tables, which also
	''' leaves any existing "selected" marks in place.
	''' </summary>
	Public Sub LoadData(ByVal gidForPartyID As Guid, ByVal boolForUIRoleGroups As Boolean)

		' Clear out the current ID of the person of interest
		mgidForPartyID = Guid.Empty

		ClearTables()
		' Set the current ID of the person of interest if one was provided
		mgidForPartyID = gidForPartyID
		FillDataSet()
		If boolForUIRoleGroups Then
			RefreshRoles()
		End If


	End Sub

	Private Sub FillDataSet()
		' Hash builds the parameter set from name/value pairs; the party ID, relation mode and
		' system-contacts flag select which rows are loaded.
		mdsContacts.Fill(Hash("relation_for", mstrRelationMode, "for_party_id", mgidForPartyID, "ShowSystemContacts", mstrShowSystemUseContacts))
	End Sub

	Private Sub ClearTables()
		Try
			Dim dt As DataTable
			' Empties every table, including RoleGroup tables, before a refill so rows from an
			' earlier party do not remain.
			For Each dt In mdsContacts.Tables
				dt.Clear()
			Next
		Catch
			'do nothing - probably errored cause the lataset has no tables yet
		End Try
	End Sub

	''' <summary>
	''' Writes pending changes of the named tables and returns True on success; known errors are
	''' turned into a message in strMessage instead of being thrown.
	''' </summary>
	Private Function SaveData(ByRef strMessage As String, ByVal ParamArray TableNames() As String) As Boolean
		Try
			mdsContacts.Update(TableNames)
			' After a successful update in baby mode, the baby's stored PCP and primary contact
			' are recomputed from the roles just saved.
			If mstrRelationMode = RelationModeBaby Then
				UpdateContactComputedDataForBabyContacts(mgidForPartyID)
			End If
		Catch e As Exceptions.DBConcurrencyException
			' One or more records being updated had already been updated by another user...
			strMessage = e.ErrorsAsMessage
			Return False
		Catch e As DBNonExistantRowException
			' One or more records being updated no longer exist...
			strMessage = e.Message
			' Return True because the delete operation is really in conflict
			Return True
		Catch e As SQLClient.SqlException
			' An error occured updating the SQL table...
			strMessage = e.Message
			Return False
		Catch e As HiTrackException

			' Any other exception type is not caught here and reaches the caller.
			strMessage = e.Message
			' return false because the error should stop the save updates and thus have the save rolled back
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' Overload that creates its own MostCResutDataSet from the stored connection string.
	''' </summary>
	Public Sub UpdateContactComputedDataForBabyContacts(ByVal gidBabyId As Guid)
		Dim dsM As New MostCResutDataSet(mstrConnectString)

		UpdateContactComputedDataForBabyContacts(gidBabyId, dsM)

	End Sub

	Public Sub UpdateContactComputedDataForBabyContacts(ByVal gidBabyId As Guid, ByVal dsM As MostCResutDataSet)
		Dim htComputedData As New Hashtable
		Dim gidInfo As Guid
		Dim boolIsPerson As Boolean

		' Keys are added only when a value was found, so a baby with no primary care provider gets
		' no "PCP_id" entry at all; the Is_Person result is read but not used.
		htComputedData.Add("baby_id", gidBabyId)

		gidInfo = getPrimaryCareProvider(gidBabyId, boolIsPerson)
		If Not gidInfo.Equals(Guid.Empty) Then
			htComputedData.Add("PCP_id", gidInfo)
		End If
		gidInfo = Guid.Empty
		gidInfo = getPrimaryContact(gidBabyId, boolIsPerson)
		If Not gidInfo.Equals(Guid.Empty) Then
			htComputedData.Add("PC_id", gidInfo)
		End If
		dsM.UpdateBabyComputedContacts(htComputedData)
	End Sub
	''' <summary>
	''' A new connection and dataset are built for each constructor call; cnnHT4 is used only by
	''' getContactRole.
	''' </summary>
	Private Sub NewDataObjects()
		' Make sure that this dataset is closed between uses.
		cnnHT4 = New SqlConnection(mstrConnectString)
		mdsContacts = New ContactsDataSet(mstrConnectString)
	End Sub

	''' <summary>
	''' Full constructor: sets the party, mode and system-contacts flag but loads nothing until
	''' LoadData is called.
	''' </summary>
	Public Sub New(ByVal strConnectString As String, _
					ByVal gidForPartyID As Guid, _
					ByVal strRelationMode As String, _
					ByVal strShowSystemUseContacts As String)
		MyBase.New()
		mstrConnectString = strConnectString
		NewDataObjects()
		mgidForPartyID = gidForPartyID
		mstrRelationMode = strRelationMode
		mstrShowSystemUseContacts = strShowSystemUseContacts
	End Sub

	Public Sub New(ByVal strConnectString As String, _
					ByVal strRelationMode As String, _
					ByVal strShowSystemUseContacts As String)
		MyBase.New()
		mstrConnectString = strConnectString
		NewDataObjects()
		mstrRelationMode = strRelationMode
		mstrShowSystemUseContacts = strShowSystemUseContacts
	End Sub

	Public WriteOnly Property RelationshipMode() As String
		Set(ByVal Value As String)
			mstrRelationMode = Value
		End Set
	End Property

	Public Sub New(ByVal cnnStr As String)
		MyBase.New()
		mstrConnectString = cnnStr
		NewDataObjects()
	End Sub

	Public Sub SetSessionVariables(ByVal current_user_name As String, _
			ByVal database_timeout As Int16)
		mdsContacts.SetSessionVariables(current_user_name, database_timeout)
	End Sub

	''' <summary>
	''' Setting this property reloads the dataset at once, role groups included.
	''' </summary>
	Public Property forPartyId() As Guid
		Get
			Return mgidForPartyID
		End Get
		Set(ByVal Value As Guid)
			mgidForPartyID = Value
			LoadData(mgidForPartyID)
		End Set
	End Property

	''' <summary>
	''' Returns True if at least one role row matches contact, role type and party with no role_end,
	''' that is, a role still in force.
	''' </summary>
	Public Function IsContactRole(ByVal for_party As Guid, ByVal contact_id As Guid, ByVal role_id As Guid) As Boolean
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		Dim rdr As SqlClient.SqlDataReader
		Dim intRecCount As Integer

		With cmd
			.Connection = New SqlClient.SqlConnection(mstrConnectString)
			.CommandType = CommandType.Text

			.CommandText = "select count(*) from contact_role where contact_id=@contact_id" & _
				" and contact_role_type=@role_id and for_party_id=@for_party and role_end is null"
			.Parameters.Add(New SqlParameter("@contact_id", SqlDbType.UniqueIdentifier)).Value = contact_id
			.Parameters.Add(New SqlParameter("@role_id", SqlDbType.UniqueIdentifier)).Value = role_id
			.Parameters.Add(New SqlParameter("@for_party", SqlDbType.UniqueIdentifier)).Value = for_party
			.Connection.Open()
			rdr = .ExecuteReader()
			If rdr.Read Then
				intRecCount = rdr.GetInt32(0)
			Else
				intRecCount = 0
			End If
			.Connection.Close()
		End With
		cmd = Nothing
		Return IIf(intRecCount = 0, False, True)
	End Function

	''' <summary>
	''' Same count as IsContactRole but without the role type, so any active role of the contact for
	''' this party gives True.
	''' </summary>
	Public Function IsContactAlreadyRelatedToBaby(ByVal for_party As Guid, ByVal contact_id As Guid) As Boolean
		Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
		Dim rdr As SqlClient.SqlDataReader
		Dim intRecCount As Integer

		With cmd
			.Connection = New SqlClient.SqlConnection(mstrConnectString)
			.CommandType = CommandType.Text

			.CommandText = "select count(*) from contact_role where contact_id=@contact_id" & _
				" and for_party_id=@for_party and role_end is null"
			.Parameters.Add(New SqlParameter("@contact_id", SqlDbType.UniqueIdentifier)).Value = contact_id
			.Parameters.Add(New SqlParameter("@for_party", SqlDbType.UniqueIdentifier)).Value = for_party
			.Connection.Open()
			rdr = .ExecuteReader()
			If rdr.Read Then
				intRecCount = rdr.GetInt32(0)
			Else
				intRecCount = 0
			End If
			.Connection.Close()
		End With
		cmd = Nothing
		Return IIf(intRecCount = 0, False, True)
	End Function

	''' <summary>
	''' Looks up the contact holding this fixed role ID for the party; Guid.Empty when there is
	''' none.
	''' </summary>
	Public Function getPrimaryCareProvider(ByVal for_party_id As Guid, ByRef Is_Person As Boolean) As Guid
		Return getContactRole(for_party_id, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59645"), Is_Person)
	End Function
	''' <summary>
	''' Same lookup with the fixed role ID that SelectDistinctContactsForParty puts first.
	''' </summary>
	Public Function getPrimaryContact(ByVal for_party_id As Guid, ByRef Is_Person As Boolean) As Guid
		Return getContactRole(for_party_id, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), Is_Person)
	End Function
	''' <summary>
	''' Runs procGetContact on the shared cnnHT4, opening it if closed and always closing it in
	''' Finally. Column 0 is the contact ID; column 1 equal to "Y" sets Is_Person True, and NULL or
	''' any other value sets it False. When no row comes back the result is Guid.Empty and Is_Person
	''' keeps whatever value the caller passed in.
	''' </summary>
	Public Function getContactRole(ByVal for_party_id As Guid, ByVal role_id As Guid, ByRef Is_Person As Boolean) As Guid
		If cnnHT4.State = ConnectionState.Closed Then cnnHT4.Open()
		Dim cmdHT4 As New SqlClient.SqlCommand
		Dim rdr As SqlDataReader = Nothing
		Try
		With cmdHT4
			.Connection = cnnHT4
			.CommandType = CommandType.StoredProcedure
			.CommandText = "procGetContact"
			Dim parFacID As SqlParameter = .Parameters.Add(New SqlParameter("@for_party_id", SqlDbType.UniqueIdentifier, 16))
			parFacID.Value = for_party_id
			Dim parProgID As SqlParameter = .Parameters.Add(New SqlParameter("@role_id", _
						SqlDbType.UniqueIdentifier, 16))
			parProgID.Value = role_id
			rdr = .ExecuteReader()
			If rdr.Read Then
				getContactRole = rdr.GetGuid(0)
				If Not rdr.IsDBNull(1) Then
					If rdr.Item(1) = "Y" Then
						Is_Person = True
					Else
						Is_Person = False
					End If
				Else
					Is_Person = False
				End If
			Else
				getContactRole = Guid.Empty
			End If
			rdr.Close()
		End With
		Finally
			If Not rdr Is Nothing Then rdr.Close()
			cnnHT4.Close()
		End Try
		cmdHT4 = Nothing
	End Function
	Public Function GetDataSet() As DataSet
		GetDataSet = mdsContacts
	End Function

	''' <summary>
	''' Replaces the dataset's table of this name with a copy of the caller's table; does nothing
	''' when the caller's dataset lacks that table. Errors while removing the old table are ignored,
	''' and errors while adding the copy are appended to strMessage.
	''' </summary>
	Public Sub SetRoleGroupTable(ByVal DataSetWithRoleGroupInside As DataSet, ByVal strTableName As String, ByRef strMessage As String)
		Try
			If DataSetWithRoleGroupInside.Tables(strTableName) Is Nothing Then
				Exit Sub
			ElseIf Not (mdsContacts.Tables(strTableName) Is Nothing) Then
				mdsContacts.Tables.Remove(strTableName)
			End If
		Catch excpt As Exception
			' probably throws due to one of the tasbles not existing
		End Try
		Try
			mdsContacts.Tables.Add(DataSetWithRoleGroupInside.Tables(strTableName).Copy)
		Catch excpt As Exception
			strMessage &= excpt.Message
		End Try
	End Sub
	''' <summary>
	''' Rebuilds RoleGroup1 to RoleGroup4 from Contact_Role_Types. Group n takes the role types
	''' whose relation_used_for equals the smallest value plus n - 1. For example, with a minimum of
	''' 2, the groups take values 2, 3, 4 and 5, each sorted by list_order and all marked "N".
	''' </summary>
	Public Sub RefreshRoles()
		Dim minRelationUsedFor As Int16 = 1
		Dim groupNumber As Int16 = 1
		Dim roleIndex As Int16 = 0

		'Clear out the radio button selection list of role groups
		For groupNumber = 1 To 4
			mdsContacts.Tables("RoleGroup" & groupNumber).Clear()
		Next

		'Grab the relation max number
		Dim drows0() As DataRow = mdsContacts.Tables("Contact_Role_Types").Select(" relation_used_for >0 or relation_used_for <=0 ", _
			"relation_used_for")
		If drows0.Length > 0 Then
			minRelationUsedFor = CType(drows0(0).Item("relation_used_for"), Int16)
		End If


		For groupNumber = 1 To 4
			' get the roles that are used once and set them as the items for the radio button arrays
			Dim drows() As DataRow = mdsContacts.Tables("Contact_Role_Types").Select(" relation_used_for = " & CType(minRelationUsedFor + groupNumber - 1, Int16).ToString, " list_order")
			If drows.Length > 0 Then
				Dim drow As DataRow
				For roleIndex = 0 To drows.Length - 1
					drow = mdsContacts.Tables("RoleGroup" & groupNumber).NewRow
					With drow
						.Item("selected") = "N"
						.Item("contact_role_type") = drows(roleIndex).Item("code").ToString
						.Item("description") = drows(roleIndex).Item("description")
					End With
					mdsContacts.Tables("RoleGroup" & groupNumber).Rows.Add(drow)
				Next

			End If
		Next
	End Sub

	''' <summary>
	''' Returns False as soon as one of the contact's current roles is missing from the given
	''' RoleGroup table, otherwise True. A contact with no roles also gets True.
	''' </summary>
	Public Function ContactOnlyHasRoleForGroup(ByVal gidContactID As Guid, ByVal GroupNumber As Integer) As Boolean
		Dim drows As DataRow()
		Dim drowCurrentRoleAssignment As DataRow
		Dim drowsRoles As DataRow()
		Dim strCurrentRole As String

		Dim CarpSet As DataSet = GetDataSet()

		' Loop Through the current roles that the contact is already in
		'	Checking the sub of roles for one currently "on"
		drowsRoles = CarpSet.Tables("procContact_RoleListForParty").Select("contact_id = '" & gidContactID.ToString & "'")
		For Each drowCurrentRoleAssignment In drowsRoles
			strCurrentRole = drowCurrentRoleAssignment.Item("contact_role_type").ToString
			drows = CarpSet.Tables("RoleGroup" & GroupNumber.ToString).Select("contact_role_type = '" & strCurrentRole & "'")
			If drows.Length = 0 Then
				Return False
			End If
		Next
		Return True


	End Function

	''' <summary>
	''' Sets each role group row to "Y" when the contact already holds that role type in the role
	''' list table, otherwise "N", so the UI shows the current roles.
	''' </summary>
	Public Sub MarkSelectedRolesForContact(ByVal gidContactID As Guid)
		Dim drows As DataRow()
		Dim drowRoles As DataRow
		Dim drowCurrentRoleAssignment As DataRow
		Dim drowsRoles As DataRow()
		Dim strCurrentRole As String

		Dim CDSet As DataSet = GetDataSet()
		Dim strF As String

		For intGroup As Int16 = 0 To 3
			For Each drow As DataRow In CDSet.Tables("RoleGroup" & (intGroup + 1).ToString).Rows
				strF = drow.Item("contact_role_type")
				drows = CDSet.Tables("procContact_RoleListForParty").Select("contact_role_type = '" & strF & _
					"' and contact_id = '" & gidContactID.ToString() & "'")
				If drows.Length > 0 Then
					drow.Item("selected") = "Y"
				Else
					drow.Item("selected") = "N"
				End If
			Next
		Next
	End Sub

	''' <summary>
	''' Compares the roles marked "Y" with the contact's current roles, ends those no longer marked
	''' and adds the new ones, all under StartTrans. Example: marked "a,b,c," and current roles b
	''' and d: d is ended, b is dropped from the string leaving "a,c,", and a and c are added.
	''' Returns False with a message when nothing is marked.
	''' </summary>
	Public Function SaveSelectedRolesForContact(ByVal gidContactID As Guid, ByRef strMessage As String) As Boolean
		Dim strCurrentRole As String
		Dim gidCurrentRole As Guid
		Dim drowCurrentRoleAssignment As DataRow
		Dim drowsRoles As DataRow()
		Dim i As Int16
		Dim strRoles As String
		Dim arrRoles As String()
		Dim intCounter As Int16 = 0
		Dim intCounterOK As Int16 = 0

		Dim CarpSet As DataSet = GetDataSet()

		' Grab the list of selected roles
		strRoles = GetSelectedRoles()


		If Trim(strRoles) = "" Then
			strMessage &= "Please select at least one role for this contact!"
			Return False
		End If

		' StartTrans
		StartTrans()
		' Loop Through the current roles that the contact is already in
		'	Checking the hash of roles for one currently "on"
		drowsRoles = CarpSet.Tables("procContact_RoleListForParty").Select("contact_id = '" & gidContactID.ToString & "'")
		For i = 0 To drowsRoles.Length - 1
			' is the contacts current role name in the list of on roles form the screen.
			' then we want to delete the role.
			' Otherwise, we want to remove the role from the list of roles to add.
			If InStr(LCase(strRoles), LCase(drowsRoles(i).Item("contact_role_type").ToString), CompareMethod.Text) = 0 Then
				RemoveContactRole(gidContactID, New Guid(drowsRoles(i).Item("contact_role_type").ToString), strMessage)
			End If
			' Removing each role the contact already holds leaves only the new ones; the
			' lowercasing does not matter, because New Guid accepts either case.
			strRoles = Replace(LCase(strRoles), LCase(drowsRoles(i).Item("contact_role_type").ToString) & ",", "", 1, -1, CompareMethod.Binary)
		Next
		' Add Contact Role in hash for currently selected roles
		arrRoles = Split(strRoles, ",", -1, CompareMethod.Text)
		For i = LBound(arrRoles) To UBound(arrRoles)
			If Not Trim(arrRoles(i)) = "" Then
				intCounter += 1
				If AddContactRole(gidContactID, New Guid(Trim(arrRoles(i))), strMessage) Then
					intCounterOK += 1
				End If
			End If
		Next

		' If any add failed, every pending change of the role list table, including the ended
		' roles, is discarded and nothing is written.
		If Not (intCounterOK = intCounter) Then
			StopTrans()
			CarpSet.Tables("procContact_RoleListForParty").RejectChanges()
			Return False
		Else
			' FinishTrans, with Error Report
			Return FinishTrans(strMessage)
		End If
	End Function

	''' <summary>
	''' Returns the role type IDs marked "Y" across the four groups, each followed by a comma, for
	''' example "a,b,".
	''' </summary>
	Private Function GetSelectedRoles() As String
		Dim drow As DataRow
		Dim strReturn As String = String.Empty
		Dim CarpSet As DataSet = GetDataSet()

		For intGroup As Int16 = 1 To 4
			For Each drow In CarpSet.Tables("RoleGroup" & intGroup).Rows
				If drow.Item("selected") = "Y" Then
					strReturn &= drow.Item("contact_role_type") & ","
				End If
			Next
		Next
		Return strReturn
	End Function

	''' <summary>
	''' Adds an active role row starting now; outside a transaction it is saved at once. The error
	''' text "is already present" is replaced with a friendly message, and all messages are appended
	''' to strMessage.
	''' </summary>
	Public Function AddContactRole(ByVal gidContactID As Guid, ByVal gidContactRole As Guid, ByRef strMessage As String) As Boolean
		Dim hshValues As Hashtable = New Hashtable
		hshValues.Add("contact_id", gidContactID)
		hshValues.Add("for_party_id", mgidForPartyID)
		hshValues.Add("contact_role_type", gidContactRole)
		hshValues.Add("role_start", Now)

		Try
			mdsContacts.AddRow("procContact_RoleListForParty", hshValues)
			If Not mblnTransInProgress Then
				If Not SaveData(strMessage, "procContact_RoleListForParty") Then
					Return False
				End If
			End If
		Catch excpt As Exception
			If InStr(excpt.Message, "is already present", CompareMethod.Text) Then
				strMessage &= "This person is already this type of contact!"
			Else
				strMessage &= excpt.Message
			End If
			Return False
		End Try
		Return True
	End Function

	Public Sub RemoveContactRole(ByVal gidContactID As Guid, ByVal gidContactRole As Guid, ByRef strMessage As String)
		' Passing #1/1/1900# as the start date means "leave role_start unchanged", so only
		' role_end is set to now.
		ModifyContactRole(gidContactID, gidContactRole, strMessage, #1/1/1900#, Now)
	End Sub

	''' <summary>
	''' #1/1/1900# acts as "not supplied" for both dates: only the dates that differ from it go into
	''' the hashtable of new values.
	''' </summary>
	Private Function ModifyContactRole(ByVal gidContactID As Guid, ByVal gidContactRole As Guid, ByRef strMessage As String, _
			ByVal dteStartDate As DateTime, ByVal dteEndDate As DateTime) As Boolean
		Dim hshValues As Hashtable = New Hashtable
		' The contact, party and role type IDs go to ModifyRow in this order, together with the
		' values to set.
		Dim obPar(2)
		obPar(0) = gidContactID
		obPar(1) = mgidForPartyID
		obPar(2) = gidContactRole
		hshValues.Add("contact_id", gidContactID)
		hshValues.Add("for_party_id", mgidForPartyID)
		hshValues.Add("contact_role_type", gidContactRole)

		If dteStartDate <> #1/1/1900# Then
			hshValues.Add("role_start", dteStartDate)
		End If
		If dteEndDate <> #1/1/1900# Then
			hshValues.Add("role_end", dteEndDate)
		End If

		Try
			mdsContacts.ModifyRow(obPar, "procContact_RoleListForParty", hshValues)
			If Not mblnTransInProgress Then
				If Not SaveData(strMessage, "procContact_RoleListForParty") Then
					Return False
				End If
			End If
		Catch excpt As Exception
			If InStr(excpt.Message, "is already present", CompareMethod.Text) Then
				' Unlike AddContactRole, these messages replace the contents of strMessage instead
				' of being appended.
				strMessage = "This person is already this type of contact!"
			Else
				strMessage = excpt.Message
			End If
			Return False
		End Try
		Return True
	End Function
	''' <summary>
	''' Resets every role group row to "N" without touching the role list table.
	''' </summary>
	Public Sub ClearSelections()

		Dim drow As DataRow
		Dim CarpSet As DataSet = GetDataSet()

		For intGroup As Int16 = 1 To 4
			For Each drow In CarpSet.Tables("RoleGroup" & intGroup).Rows
				drow.Item("selected") = "N"
			Next
		Next

	End Sub

	''' <summary>
	''' Returns each user for whom at least one selected facility's "id" does not appear exactly
	''' once as related_party_id in that user's facility list. The GoTo moves on after the first
	''' such facility, so a user is added at most once.
	''' </summary>
	Public Function CheckFacilitiesForUsers(ByVal gdUsers() As Guid, _
											ByVal selFacilities As DataTable) As ArrayList
		Dim int As Integer
		Dim introws As Integer
		Dim Logins As Login = New Login(mstrConnectString)
		Dim dsFacilities As DataSet = New DataSet
		Dim drowsUsers As DataRow()

		Dim ReturnList As ArrayList = New ArrayList

		For int = 0 To (gdUsers.Length - 1)
			dsFacilities = Logins.GetUserFacilities(gdUsers(int))
			With selFacilities.Rows
				For introws = 0 To (.Count - 1)
					drowsUsers = dsFacilities.Tables(0).Select("related_party_id = '" & selFacilities.Rows(introws)("id").ToString & "'")
					If drowsUsers.Length <> 1 Then
						ReturnList.Add(gdUsers(int))
						GoTo NextUser
					End If
				Next
			End With
NextUser:
		Next
		Return ReturnList
	End Function

	''' <summary>
	''' Passes the call straight to the dataset and returns its Int32 result unchanged.
	''' </summary>
	Public Function Contact_Role_InsertForBabiesInBasket(ByVal ht_user_id As Guid, ByVal contact_id As Guid, _
			ByVal contact_role_type As Guid, ByVal change_user_id As String) As Int32
		Return mdsContacts.Contact_Role_InsertForBabiesInBasket(ht_user_id, contact_id, contact_role_type, change_user_id)
	End Function

    ''' <summary>
    ''' Builds one row per PersonID from the first table of the dataset, copying the name and role
    ''' type of the first row seen. Rows holding the role ID in the first filter are taken first, so
    ''' a person who is a primary contact is listed with that role.
    ''' </summary>
    Public Function SelectDistinctContactsForParty() As DataTable

        Dim DTDistinctContacts As New DataTable("DistinctContacts")
        Dim drFound() As DataRow
        Dim drTemp As DataRow


        DTDistinctContacts.Columns.Add(New DataColumn("PersonID", System.Type.GetType("System.Guid"), ""))
        DTDistinctContacts.Columns.Add(New DataColumn("FullName", System.Type.GetType("System.String"), ""))
        DTDistinctContacts.Columns.Add(New DataColumn("contact_role_type", System.Type.GetType("System.Guid"), ""))

        ' Seen persons are tracked by joining their ID strings into one string and checking it
        ' with IndexOf.
        Dim StrPersonID As String = ""
        Dim intCount As Integer = 0

        'Add rows
        'Add Primary Contacts first
        drFound = mdsContacts.Tables(0).Select("contact_role_type='CAAABBBB-FA1C-4398-9230-045D3CE59657'")
        For intCount = 0 To drFound.Length - 1
            If StrPersonID.IndexOf(drFound(intCount)("PersonID").ToString) <= -1 Then
                drTemp = DTDistinctContacts.NewRow
                drTemp("PersonID") = drFound(intCount)("PersonID")
                drTemp("FullName") = drFound(intCount)("FullName")
                drTemp("contact_role_type") = drFound(intCount)("contact_role_type")
                DTDistinctContacts.Rows.Add(drTemp)

                StrPersonID &= drFound(intCount)("PersonID").ToString
            End If
        Next

        ' Second pass adds everyone not already listed, in table order, keeping that person's
        ' first row.
        For Each dr As DataRow In mdsContacts.Tables(0).Rows
            If StrPersonID.IndexOf(dr("PersonID").ToString) <= -1 Then
                drTemp = DTDistinctContacts.NewRow
                drTemp("PersonID") = dr("PersonID")
                drTemp("FullName") = dr("FullName")
                drTemp("contact_role_type") = dr("contact_role_type")
                DTDistinctContacts.Rows.Add(drTemp)

                StrPersonID &= dr("PersonID").ToString
            End If
        Next

        Return DTDistinctContacts
    End Function
End Class
