Imports System.Linq
Imports HiTrack_4.BusinessLayer

' Sign-in, users and rights, facilities, code tables and form settings, through the 003 classes
' the program calls, against the databases the SQL Server stand-in serves.
Public Class DbLoginTests
    ''' <summary>
    ''' Fixed ids the tests expect to find in the database: the admin user, the main facility, a
    ''' user group and a protocol.
    ''' </summary>
    Private Shared ReadOnly AdminId As New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly DataEntryStaff As New Guid("3324FE7B-97DE-421F-8F2F-92620118E647")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")

    ''' <summary>
    ''' Login returns Nothing when a sign-in is refused, and state says why. userId is filled only
    ''' for a known, accepted user. opened must come back True even on a refusal; otherwise msg
    ''' explains.
    ''' </summary>
    Private Shared Function SignIn(user As String, password As String, ByRef state As Login.LoginStates, ByRef userId As Guid) As DataSet
        Dim opened As Boolean
        Dim msg As String = Nothing
        Dim ds As DataSet = New Login(ConnectionString).Login(user, password, userId, opened, state, msg)
        Assert.True(opened, msg)
        Return ds
    End Function

    ' A user made through UserMaintainence, an Employee of the main facility.
    Private Shared Function NewUser(ByRef name As String, password As String) As Guid
        Dim id As Guid = Guid.NewGuid()
        ' The name is "u" followed by 12 hex digits of the id, 13 characters, unique for each run.
        name = "u" & id.ToString("N").Substring(0, 12)
        Dim um As New UserMaintainence(ConnectionString, "admin", 60)
        ' The new user is enabled and given MainFacility as its only facility.
        um.CreateUser(id, name, password, New DateTime(1900, 1, 1), True, Guid.Empty, New Guid() {MainFacility})
        Return id
    End Function

    <Fact>
    Public Sub AdminSignsInAndGetsFacilitiesAndRights()
        Dim state As Login.LoginStates
        Dim userId As Guid
        Dim ds As DataSet = SignIn("admin", "admin", state, userId)
        Assert.Equal(Login.LoginStates.Valid_Login, state)
        Assert.Equal(AdminId, userId)
        ' The second table of the sign-in result lists the user's facilities by related_party_id.
        Assert.Contains(ds.Tables(1).Rows.Cast(Of DataRow), Function(r) New Guid(r("related_party_id").ToString) = MainFacility)

        Dim lg As New Login(ConnectionString)
        Dim facilities As DataSet = lg.GetUserFacilities(userId)
        Assert.Equal("Main Facility", facilities.Tables(0).Rows(0)("related_party_name"))
        Dim rights As DataSet = lg.GetUserAccessRights(userId)
        Assert.Contains(rights.Tables(0).Rows.Cast(Of DataRow), Function(r) r("description").ToString = "System Administrator")
        Dim protocols As DataSet = lg.GetFacilityProtocols(MainFacility)
        ' The main facility's first protocol is Default2Stage.
        Assert.Equal(Default2Stage, protocols.Tables(0).Rows(0)("id"))
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim state As Login.LoginStates
        Dim userId As Guid
        ' A refusal returns Nothing and leaves userId as Guid.Empty.
        Assert.Null(SignIn("admin", "not-admin", state, userId))
        Assert.Equal(Login.LoginStates.Bad_Username_Or_Password, state)
        Assert.Equal(Guid.Empty, userId)
    End Sub

    ' LoginForm locks the typed user name after the third failure when lockout is enabled (the
    ' seed enables it); the account then signs in as disabled even with its right password.
    <Fact>
    Public Sub LockedOutAccountIsDisabled()
        Dim name As String = Nothing
        NewUser(name, "password1")
        Dim state As Login.LoginStates
        Dim userId As Guid
        ' Login itself answers each of the three failures the same way. The lock comes from
        ' LockOutAccount, called here as LoginForm would call it.
        For i As Integer = 1 To 3
            Assert.Null(SignIn(name, "wrong", state, userId))
            Assert.Equal(Login.LoginStates.Bad_Username_Or_Password, state)
        Next
        Assert.True(Common.AccountLockoutEnabled(ConnectionString))
        Common.LockOutAccount(ConnectionString, name)
        Assert.Null(SignIn(name, "password1", state, userId))
        Assert.Equal(Login.LoginStates.Account_Disabled, state)
    End Sub

    <Fact>
    Public Sub ExpiredAccountIsRefused()
        Dim name As String = Nothing
        Dim id As Guid = NewUser(name, "password1")
        ' The expiration is set to today, and that already counts as expired.
        Call New UserMaintainence(ConnectionString, "admin", 60).ChangeUserAccountExpiration(id, Date.Today)
        Dim state As Login.LoginStates
        Dim userId As Guid
        Assert.Null(SignIn(name, "password1", state, userId))
        Assert.Equal(Login.LoginStates.Account_Expired, state)
    End Sub

    <Fact>
    Public Sub ChangedPasswordSignsIn()
        Dim name As String = Nothing
        Dim id As Guid = NewUser(name, "password1")
        Dim um As New UserMaintainence(ConnectionString, "admin", 60)
        um.ChangeUserPassword(id, "password2")
        Dim state As Login.LoginStates
        Dim userId As Guid
        Assert.Null(SignIn(name, "password1", state, userId))
        Assert.NotNull(SignIn(name, "password2", state, userId))
        Assert.Equal(Login.LoginStates.Valid_Login, state)
        Assert.Equal(id, userId)
        ' Changing to the password the user already has throws a plain Exception.
        Assert.Throws(Of Exception)(Sub() um.ChangeUserPassword(id, "password2"))
    End Sub

    <Fact>
    Public Sub ForcedPasswordChangeSignsInAsExpired()
        Dim name As String = Nothing
        Dim id As Guid = NewUser(name, "password1")
        ' A forced change still returns the sign-in data set (NotNull), unlike the other refusals,
        ' with Password_Expired as the state.
        Assert.True(New UserMaintainence(ConnectionString, "admin", 60).ForceUserToChangePasswordNextTime(id))
        Dim state As Login.LoginStates
        Dim userId As Guid
        Assert.NotNull(SignIn(name, "password1", state, userId))
        Assert.Equal(Login.LoginStates.Password_Expired, state)
    End Sub

    <Fact>
    Public Sub UserAddedToGroupAndFacilityGetsTheirRights()
        Dim name As String = Nothing
        Dim id As Guid = NewUser(name, "password1")
        Dim um As New UserMaintainence(ConnectionString, "admin", 60)
        um.AddHTUserToUserGroup(id, DataEntryStaff)
        Assert.True(um.HTUserInUserGroup(id, DataEntryStaff))
        Assert.Contains(um.GetGroupsForUser(id).Tables(0).Rows.Cast(Of DataRow), Function(r) r("user_group_id").Equals(DataEntryStaff))
        Assert.Contains(um.UserGroupHTUsers(DataEntryStaff).Tables(0).Rows.Cast(Of DataRow), Function(r) r("id").Equals(id))

        ' The new facility is added beside MainFacility, so after the right is granted the sign-in
        ' lists two facility rows.
        Dim fid As Guid = Guid.NewGuid()
        Call New Facility(ConnectionString, "admin", 60).AddFacility(FacilityFields(fid, "F " & fid.ToString("N")))
        Assert.True(um.AddFacilityRightForUser(id, fid, "admin"))

        Dim state As Login.LoginStates
        Dim userId As Guid
        Dim ds As DataSet = SignIn(name, "password1", state, userId)
        Assert.Equal(Login.LoginStates.Valid_Login, state)
        Assert.Equal(2, ds.Tables(1).Rows.Count)
        Dim rights As DataSet = New Login(ConnectionString).GetUserAccessRights(id)
        ' The "Baby" right comes from the DataEntryStaff group; the new user gets no System
        ' Administrator right.
        Assert.Contains(rights.Tables(0).Rows.Cast(Of DataRow), Function(r) r("description").ToString = "Baby")
        Assert.DoesNotContain(rights.Tables(0).Rows.Cast(Of DataRow), Function(r) r("description").ToString = "System Administrator")

        um.RemoveHTUserFromUserGroup(id, DataEntryStaff)
        Assert.False(um.HTUserInUserGroup(id, DataEntryStaff))
    End Sub

    ''' <summary>
    ''' Field values for AddFacility, given to Common.Hash as name and value pairs in turn. The
    ''' optional ids are DBNull, and visibility must be a Short.
    ''' </summary>
    Private Shared Function FacilityFields(id As Guid, name As String) As Hashtable
        Return Common.Hash("id", id, "party_name", name, "alt_id", DBNull.Value, "aggregate_site_id", DBNull.Value,
                           "facility_type", New Guid("FFF0BBBB-FA1C-4398-9230-045D3CE59601"), "visibility", CShort(1),
                           "change_user_id", "admin")
    End Function

    <Fact>
    Public Sub FacilityAddedWithItsProtocol()
        Dim fid As Guid = Guid.NewGuid()
        Dim name As String = "F " & fid.ToString("N")
        Dim fac As New Facility(ConnectionString, "admin", 60)
        Assert.Equal(fid, fac.AddFacility(FacilityFields(fid, name)))
        ' The result of this fetch is not used. The second Facility object below reads everything
        ' back from the database, so the add must have been stored, not just held in this object.
        fac.GetProtocolsForFacility(fid, True)
        fac.AddProtocolUsedForFacility(fid, Default2Stage, "Default 2 Stage")

        Dim again As New Facility(ConnectionString, "admin", 60)
        Assert.Equal(name, again.GetFacility(fid).Tables("Facility").Rows(0)("party_name"))
        Dim prots As DataSet = again.GetProtocolsForFacility(fid, True)
        Assert.Equal(Default2Stage, prots.Tables("Protocol_used_by_Facility").Rows(0)("protocol_id"))
        Assert.Equal(Default2Stage, New Login(ConnectionString).GetFacilityProtocols(fid).Tables(0).Rows(0)("id"))

        ' The same name again is refused.
        Assert.Throws(Of Exceptions.DuplicateEntryException)(Function() again.AddFacility(FacilityFields(Guid.NewGuid(), name)))
    End Sub
    <Fact>
    Public Sub CodeTableEdited()
        Dim ct As New CodeTable(ConnectionString, "admin", 60)
        Dim code As Guid = Guid.NewGuid()
        ' The apostrophe checks that a quote in a description is saved and read back intact; the
        ' DataTable filters below select by code, not by name.
        Dim name As String = "O'Race " & code.ToString("N").Substring(0, 8)
        ' The value 1 keeps the entry shown in the drop-down list;
        ' CodeTableUnshownEntryLeavesTheList passes 0 to hide it.
        ct.codeTableInsert(code, "", name, New Date(1900, 1, 1), 1, "Race")
        Dim listed = ct.getCodeTableList("Race").Tables(CodeTable.DAC_TABLE_NAME).Select("code = '" & code.ToString & "'")
        Assert.Equal(name, listed(0)("description"))

        ' The same description under another code is refused.
        Assert.Throws(Of Exceptions.DuplicateEntryException)(Sub() ct.codeTableInsert(Guid.NewGuid(), "", name, New Date(1900, 1, 1), 1, "Race"))

        ' The full list is fetched first and its result is not used. The update and the re-read
        ' below then go through the same CodeTable object.
        ct.getFullCodeTableList("Race")
        ' Besides the new alternate code and description, the update sets the obsolete date to
        ' today.
        ct.codeTableUpdate(code, "X1", name & " 2", Date.Today, 1, "Race")
        Dim full = ct.getFullCodeTableList("Race").Tables(CodeTable.DAC_TABLE_NAME).Select("code = '" & code.ToString & "'")
        Assert.Equal(name & " 2", full(0)("description"))
        Assert.Equal("X1", full(0)("alt_code"))
        ' An obsoleted code leaves the drop-down list.
        Assert.Empty(ct.getCodeTableList("Race").Tables(CodeTable.DAC_TABLE_NAME).Select("code = '" & code.ToString & "'"))

        ct.codeTableDelete(code, "Race")
        Assert.Empty(ct.getFullCodeTableList("Race").Tables(CodeTable.DAC_TABLE_NAME).Select("code = '" & code.ToString & "'"))
    End Sub

    ' Pick Lists, "Showed" unticked: the entry leaves the drop-downs for new data entry.
    <Fact>
    Public Sub CodeTableUnshownEntryLeavesTheList()
        Dim ct As New CodeTable(ConnectionString, "admin", 60)
        Dim code As Guid = Guid.NewGuid()
        ct.codeTableInsert(code, "", "Unshown " & code.ToString("N").Substring(0, 8), New Date(1900, 1, 1), 0, "Service_Type")
        Dim listed = ct.getCodeTableList("Service_Type").Tables(CodeTable.DAC_TABLE_NAME).Select("code = '" & code.ToString & "'")
        ' The entry is deleted before the assert, so it is removed even when the assert fails.
        ct.codeTableDelete(code, "Service_Type")
        Assert.Empty(listed)
    End Sub

    <Fact>
    Public Sub FormSettingSavedAndRead()
        ' A random form id from 100000 to 899999 keeps this test's saved states apart from others.
        Dim formId As Integer = New Random().Next(100000, 900000)
        Dim user As Guid = Guid.NewGuid()
        Dim ssm As New HiTrack_4.SettingStateManager(user, ConnectionString, formId)
        ' Saving with Guid.Empty makes a new state and returns its id. Saving again with that id
        ' updates the same state and returns the same id.
        Dim id As Guid = ssm.SaveState(Guid.Empty, "columns=1,2,3")
        Assert.NotEqual(Guid.Empty, id)
        Assert.Equal("columns=1,2,3", ssm.LoadState(id))
        Assert.Equal(id, ssm.SaveState(id, "columns=4"))
        ' LoadState(Guid.Empty) on a new manager for the same user and form returns the updated
        ' state.
        Assert.Equal("columns=4", New HiTrack_4.SettingStateManager(user, ConnectionString, formId).LoadState(Guid.Empty))
        ' Another user's state for the same form is not handed out.
        Assert.Equal("", New HiTrack_4.SettingStateManager(Guid.NewGuid(), ConnectionString, formId).LoadState(Guid.Empty))
    End Sub

    ' A user setting wins over the system-wide default until it is removed.
    <Fact>
    Public Sub UserSettingSavedReadAndRemoved()
        Dim showAudiograms As New Guid("4415242A-BBBB-4398-9230-045D3CE5A631")
        Dim user As Guid = Guid.NewGuid()
        Dim found As Boolean
        Dim st As New Settings(ConnectionString, "admin", 60)
        Assert.True(st.LoadData(), st.ErrorMessages)
        Dim settingId As Guid = Guid.NewGuid()
        ' A user-level ("U") setting for one random user. A second Settings object reads it back
        ' after SaveSettings, so the value must come from the database.
        Assert.True(st.AddSetting(settingId, showAudiograms, "U", user, "Y", "Y"))
        Assert.True(st.SaveSettings(), st.ErrorMessages)

        Dim again As New Settings(ConnectionString, "admin", 60)
        Assert.True(again.LoadData(), again.ErrorMessages)
        Assert.Equal("Y", again.RequestSettingValue("Show_Audiograms", Guid.Empty, Guid.Empty, Guid.Empty, user, found))
        ' Any other user gets "N" for the same parameter.
        Assert.Equal("N", again.RequestSettingValue("Show_Audiograms", Guid.Empty, Guid.Empty, Guid.Empty, Guid.NewGuid(), found))
        Assert.True(again.ModifySetting(settingId, "N", "N"))
        Assert.True(again.SaveSettings(), again.ErrorMessages)
        Assert.True(again.LoadData(), again.ErrorMessages)
        Assert.Equal("N", again.RequestSettingValue("Show_Audiograms", Guid.Empty, Guid.Empty, Guid.Empty, user, found))
        ' With the user's value changed to "N", found comes back False. After the setting is
        ' removed and reloaded, the same call gives True.
        Assert.False(found)

        Assert.True(again.RemoveSetting(settingId))
        Assert.True(again.SaveSettings(), again.ErrorMessages)
        Assert.True(again.LoadData(), again.ErrorMessages)
        again.RequestSettingValue("Show_Audiograms", Guid.Empty, Guid.Empty, Guid.Empty, user, found)
        Assert.True(found)
    End Sub

    ' An auto-fill saved with the settings list's "-Blank-" entry (the empty Guid) fills in nothing,
    ' one saved with a facility fills in that facility's name (Add Baby looks the name up).
    <Fact>
    Public Sub BlankAutoFillFillsInNothingAndAFacilityItsName()
        Dim birthFacility As New Guid("CD0A8F3B-02D7-5EBF-8852-D75BDB38D938")
        Dim blank As Guid = Guid.NewGuid(), chosen As Guid = Guid.NewGuid()
        Dim found As Boolean
        ' (a new setting's id is taken on a connection made from the open one, as the program's are)
        Dim st As New Settings(ConnectionString & ";Persist Security Info=True", "admin", 60)
        Assert.True(st.LoadData(), st.ErrorMessages)
        ' The "-Blank-" choice is stored as the text of Guid.Empty, and reading it back gives an
        ' empty string.
        Assert.True(st.AddorModifySetting(birthFacility, "U", blank, Guid.Empty.ToString(), "-Blank-"))
        Assert.True(st.AddorModifySetting(birthFacility, "U", chosen, MainFacility.ToString(), "Main Facility"))
        Assert.True(st.SaveSettings(), st.ErrorMessages)

        Dim again As New Settings(ConnectionString, "admin", 60)
        Assert.True(again.LoadData(), again.ErrorMessages)
        Assert.Equal("", again.RequestSettingValue("Birth_Facility_Auto-Fill", Guid.Empty, Guid.Empty, Guid.Empty, blank, found))
        Assert.Equal("Main Facility", again.RequestSettingValue("Birth_Facility_Auto-Fill", Guid.Empty, Guid.Empty, Guid.Empty, chosen, found))
        ' GetExistingSettingIDForParameter finds each setting's id by level, parameter and user,
        ' so the settings can be removed and the database left as it was.
        Assert.True(again.RemoveSetting(again.GetExistingSettingIDForParameter("U", birthFacility, blank)))
        Assert.True(again.RemoveSetting(again.GetExistingSettingIDForParameter("U", birthFacility, chosen)))
        Assert.True(again.SaveSettings(), again.ErrorMessages)
    End Sub

    ' Key Maintenance stores the state's encryption key as a facility setting; a new session reads
    ' the whole key back, as Transfer encrypts with it.
    <Fact>
    Public Sub EncryptionKeySettingReadsBackWhole()
        Dim encryptionKey As New Guid("76FDD550-42E6-51B7-AA6F-DFC224FDD524")
        Dim facility As Guid = Guid.NewGuid()
        ' A 28-character chunk repeated 10 times gives a 280-character value. The assert below
        ' checks that all of it survives the save and reload.
        Dim key As String = String.Concat(Enumerable.Repeat("0602000000A40000525341310004", 10))
        Dim found As Boolean
        Dim st As New Settings(ConnectionString & ";Persist Security Info=True", "admin", 60)
        Assert.True(st.LoadData(), st.ErrorMessages)
        Assert.True(st.AddorModifySetting(encryptionKey, "F", facility, key, key))
        Assert.True(st.SaveSettings(), st.ErrorMessages)

        Dim again As New Settings(ConnectionString, "admin", 60)
        Assert.True(again.LoadData(), again.ErrorMessages)
        ' The facility-level value is found by the facility argument; the user passed in is a
        ' random one with no setting of its own.
        Assert.Equal(key, again.RequestSettingValue("Encryption_Key", Guid.Empty, facility, Guid.Empty, Guid.NewGuid(), found))
        Assert.True(again.RemoveSetting(again.GetExistingSettingIDForParameter("F", encryptionKey, facility)))
        Assert.True(again.SaveSettings(), again.ErrorMessages)
    End Sub

    ' Facility Groups adds its contact's primary-contact role on every save: a second save
    ' succeeds and the group keeps one role.
    <Fact>
    Public Sub FacilityGroupContactSavedAgainKeepsOneRole()
        Dim primaryContact As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657")
        Dim group As Guid = Guid.NewGuid()
        Dim contact As Guid = New PersonInfo(ConnectionString, "admin", 60).AddPerson(Common.Hash("last_name", "Northcott", "first_name", "Nora", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        ' Each pass uses a fresh Contacts object for the group and calls only AddContactRole. The
        ' second pass must succeed, even though the role already exists.
        For i As Integer = 1 To 2
            Dim con As New Contacts(ConnectionString, group, "F", "A")
            con.SetSessionVariables("admin", 60)
            Dim msg As String = ""
            Assert.True(con.AddContactRole(contact, primaryContact, msg), msg)
        Next
        Dim roles As New Contacts(ConnectionString, "F", "A")
        ' Loaded on an object made without a party; the role list must show one row after both
        ' saves.
        roles.LoadData(group, False)
        Assert.Single(roles.GetDataSet().Tables("procContact_RoleListForParty").Rows)
    End Sub

    ' The facility's settings pages (Milestones, Default Paths, Other) list their task areas' parameters.
    <Fact>
    Public Sub FacilitySettingsPagesFindTheirParameters()
        Dim st As New Settings(ConnectionString, "admin", 60)
        Assert.True(st.LoadData(), st.ErrorMessages)
        Dim facility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
        ' Each page asks for facility-level ("F") parameters of its task areas, with several areas
        ' joined by "|", and gets back the names shown on the page.
        Dim page = Function(areas As String) st.GetFilteredSettingsDataSet(facility, "F", areas, "P").Tables("NiceParameters").Rows.Cast(Of DataRow).Select(Function(r) r("nice_param_name").ToString()).ToList()
        Assert.Contains("Screened by Age (months)", page("Milestone Settings"))
        Assert.Contains("Transfer path", page("Tools"))
        Assert.Contains("Include IP Babies in Reports", page("Advanced Settings|Baby Demographics|Baby List"))
    End Sub
End Class
