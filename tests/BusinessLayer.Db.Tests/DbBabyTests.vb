Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' The baby record, its contacts, the baby list and transfers, through the 003 classes the desktop
' client calls (babyDetail, PersonInfo, Contacts, babyList, BabyTransfer), against the databases
' the SQL Server stand-in serves.
Public Class DbBabyTests
    ''' <summary>
    ''' The facility every test uses unless it makes its own; NewFacility also binds Default2Stage,
    ''' the protocol AddBaby passes, to each facility it creates.
    ''' </summary>
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly InpatientState As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59642")
    Private Shared ReadOnly ActionNeeded As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59641")
    Private Shared ReadOnly AllChildren As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59640")
    Private Shared ReadOnly InpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly InProgress As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
    Private Shared ReadOnly BirthMother As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642")
    ''' <summary>
    ''' A where-clause fragment that starts with " AND " so it can be put in front of other
    ''' fragments given to List. It keeps two tracking_status codes, and the first is InProgress,
    ''' the status AddBaby stores.
    ''' </summary>
    Private Const Tracked As String = " AND tracking_status in ('AD105D1A-B10F-ACE0-0000-000000000001','AD105D1A-B10F-ACE0-0000-000000000006')"

    ' A baby added the way the baby screen adds one; the name and medical id are fresh.
    Private Shared Function AddBaby(ByRef last As String, ByRef medId As String, Optional facility As Guid = Nothing) As Guid
        ' An omitted facility arrives as Nothing, which for a Guid is Guid.Empty, so leaving it
        ' out places the baby at MainFacility.
        If facility = Guid.Empty Then facility = MainFacility
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        ' A new Guid in "N" format gives 32 hex characters. The last name takes the first 10 and
        ' the medical id the next 10, so the like-filters in the tests match only this baby. For
        ' example, the last name is "B" plus 10 characters, 11 in all.
        Dim fresh As String = Guid.NewGuid().ToString("N")
        last = "B" & fresh.Substring(0, 10)
        medId = "M" & fresh.Substring(10, 10)
        ' The facility is passed both as the second Guid argument and again before the birth time.
        ' The tracking time is DateTime.Now here, which is why AddedBabyKeepsTheTrackingTimeGiven
        ' adds its own baby instead.
        bd.BabyDetailInsert(id, last, "Ann", "", medId, InpatientState, facility, Guid.Empty, -1, "", "N"c, "N"c, 38, "",
                            3200, "N"c, -1, facility, New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, InProgress, DateTime.Now)
        Return id
    End Function

    Private Shared Sub DeleteBaby(id As Guid)
        ' `Call` is needed because a Visual Basic statement cannot begin with a `New` expression
        ' used only for a member call.
        Call New babyList(ConnectionString, "admin", 60).babyDelete(id)
    End Sub

    Private Shared Function List(facility As Guid, whereClause As String, Optional transferList As String = "N") As DataTable
        Dim bl As New babyList(ConnectionString, "admin", 60)
        ' Both dates are the same year-1000 value with False. Tests that use List therefore find
        ' babies whatever their birth date, while StateFolderKeepsOnlyBabiesInThatStateOrBelow
        ' shows that a real range filters by birth.
        bl.fillBabyListDataSet(facility, New DateTime(1000, 1, 1), New DateTime(1000, 1, 1), False, whereClause, Guid.Empty, transferList, -1, -1, -1, -1)
        ' Only the dataset's first table is returned; callers read "id" and the listing columns
        ' from it.
        Return bl.BabyListDataSet.Tables(0)
    End Function

    Private Shared Function Ids(t As DataTable) As List(Of Guid)
        ' Each row's "id" is cast to Guid, so a row whose id is DBNull would throw here rather
        ' than be skipped.
        Return t.Rows.Cast(Of DataRow).Select(Function(r) CType(r("id"), Guid)).ToList()
    End Function

    Private Shared Sub Exec(sql As String, ParamArray values() As Object)
        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' A facility of its own (using the main facility's protocol), for counts no other test touches.
    Private Shared Function NewFacility(name As String) As Guid
        Dim id As Guid = Guid.NewGuid()
        ' The same id is written to Party and then Facility. DropFacility deletes in the reverse
        ' order.
        Exec("insert into Party (id, is_person, party_name, deleted) values (@p0, 'N', @p1, 'N')", id, name)
        Exec("insert into Facility (id, is_person, party_name, deleted) values (@p0, 'N', @p1, 'N')", id, name)
        ' Binding Default2Stage lets babies added with that protocol at this facility appear in
        ' its lists and counts.
        Exec("insert into Protocol_Used_By_Facility (facility_id, protocol_id) values (@p0, @p1)", id, Default2Stage)
        Return id
    End Function

    Private Shared Sub DropFacility(id As Guid)
        Exec("delete from Protocol_Used_By_Facility where facility_id = @p0", id)
        ' NewFacility writes no Party_Known_To_Facility rows, but calls made against the facility
        ' may add some. They are cleared before the Facility row goes.
        Exec("delete from Party_Known_To_Facility where facility_id = @p0", id)
        Exec("delete from Facility where id = @p0", id)
        Exec("delete from Party where id = @p0", id)
    End Sub

    ' The tracking status's date and time given with a new baby is the one stored for it.
    <Fact>
    Public Sub AddedBabyKeepsTheTrackingTimeGiven()
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        Dim fresh As String = Guid.NewGuid().ToString("N")
        ' The time has to differ from anything BabyDetailInsert could fill in by itself, so the
        ' exact-equality check below proves the given value was stored.
        Dim tracked As New DateTime(2026, 3, 5, 9, 30, 0)
        bd.BabyDetailInsert(id, "T" & fresh.Substring(0, 10), "Ann", "", "M" & fresh.Substring(10, 10), InpatientState, MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "",
                            3200, "N"c, -1, MainFacility, New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, InProgress, tracked)
        ' The Finally block deletes the baby even when the assertion fails.
        Try
            Dim row As DataRow = New babyDetail(ConnectionString, "admin", 60).getBabyDetail(id, MainFacility).Tables("procBabyDetailSelect").Rows(0)
            Assert.Equal(tracked, row("tstatus_change_datetime"))
        Finally
            DeleteBaby(id)
        End Try
    End Sub

    <Fact>
    Public Sub AddBabyWithContactAndAddress()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)

        Dim ds As DataSet = New babyDetail(ConnectionString, "admin", 60).getBabyDetail(babyId, MainFacility)
        Dim row As DataRow = ds.Tables("procBabyDetailSelect").Rows(0)
        Assert.Equal(last, row("last_name"))
        Assert.Equal(medId, row("IDNumber"))
        Assert.Equal(MainFacility, row("responsible_facility"))

        ' The mother: a person with an address, then her role for the baby.
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' Common.Hash takes alternating key and value arguments. AddPerson returns the new
        ' person's id, which the address and the role then use.
        Dim motherId As Guid = pi.AddPerson(Common.Hash("last_name", last, "first_name", "Mary", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        pi.AddAddress(Common.Hash("party_id", motherId, "line_1", "1 Main St", "city", "Logan", "state", "UT", "zip", "84321", "change_user_id", "admin"))

        Dim contacts As New Contacts(ConnectionString, babyId, "B", "A")
        contacts.SetSessionVariables("admin", 60)
        contacts.LoadData(babyId)
        ' The role list must offer "Birth Mother" before the role is added by the BirthMother id.
        Assert.Contains(contacts.GetDataSet().Tables("RoleGroup1").Rows.Cast(Of DataRow), Function(r) r("description").ToString() = "Birth Mother")
        Dim msg As String = ""
        ' msg is filled by reference with the error text and becomes the assertion's message.
        Assert.True(contacts.AddContactRole(motherId, BirthMother, msg), msg)
        ' FinishTrans runs before the reload, so the second LoadData reads the added role.
        Assert.True(contacts.FinishTrans(msg), msg)

        contacts.LoadData(babyId)
        Dim shown As DataTable = contacts.GetDataSet().Tables("procContactsSelectForParty")
        Assert.Contains(shown.Rows.Cast(Of DataRow), Function(r) CType(r("PersonID"), Guid) = motherId AndAlso r("Role").ToString() = "Birth Mother")
        Dim addr As DataTable = New PersonInfo(ConnectionString, "admin", 60).GetAddress(Common.Hash("party_id", motherId)).Tables("Address")
        Assert.Equal("Logan", addr.Rows(0)("city"))
        Dim isPerson As Boolean
        ' Adding a Birth Mother role alone sets no primary contact, so getPrimaryContact gives
        ' Guid.Empty. isPerson is only an output argument here.
        Assert.Equal(Guid.Empty, contacts.getPrimaryContact(babyId, isPerson))

        ' This cleanup is not in a Finally block. The fresh names keep any rows left behind from
        ' matching the filters of later runs.
        DeleteBaby(babyId)
        pi.DeletePerson(motherId)
    End Sub

    <Fact>
    Public Sub EditedBabyKeepsNewNameMedicalIdAndInsurance()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        ' The record is loaded into the same babyDetail instance before BabyDetailUpdate is called
        ' on it.
        bd.getBabyDetail(babyId, MainFacility)
        ' "Z" is appended to the last name and the medical id, and the weight goes from 3200 to
        ' 3300, so each checked field really changes.
        bd.BabyDetailUpdate(babyId, last & "Z", "Ann", "", medId & "Z", MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "", 3300,
                            "N"c, -1, MainFacility, New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, "N")
        Dim privateIns As New Guid("886E55C3-7640-53C3-B8FD-FEA591DCC102")
        bd.SaveInsuranceForBaby(True, babyId, "Private", privateIns, "G1", "")

        Dim row As DataRow = bd.getBabyDetail(babyId, MainFacility).Tables("procBabyDetailSelect").Rows(0)
        Assert.Equal(last & "Z", row("last_name"))
        Assert.Equal(medId & "Z", row("IDNumber"))
        ' The weight column comes back as a Short. Assert.Equal compares the boxed types, so a
        ' plain Integer 3300 would not match.
        Assert.Equal(CShort(3300), row("weight"))
        ' The new medical id alone, under the MEDI alias and without Tracked, finds exactly this
        ' baby.
        Assert.Equal(New List(Of Guid) From {babyId}, Ids(List(MainFacility, " AND MEDI.IDNumber like '%" & medId & "Z%'")))
        Dim desc As String = Nothing, code As Guid, gn As String = Nothing, pn As String = Nothing
        Dim bd2 As New babyDetail(ConnectionString, "admin", 60)
        ' A second babyDetail reads the insurance through its ByRef arguments. This shows the
        ' values were stored and are not just kept in bd.
        bd2.LoadInsuranceForBaby(babyId, desc, code, gn, pn)
        Assert.Equal("Private", desc)
        Assert.Equal("G1", gn)
        ' The empty last argument given to SaveInsuranceForBaby comes back as an empty string, not
        ' Nothing.
        Assert.Equal("", pn)

        DeleteBaby(babyId)
    End Sub

    ' The edit of a baby's name is in the facility's change log (Tools → Change Log, Auditing).
    <Fact>
    Public Sub EditedBabyNameIsInTheChangeLog()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        bd.getBabyDetail(babyId, MainFacility)
        bd.BabyDetailUpdate(babyId, last & "Z", "Ann", "", medId, MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "", 3200,
                            "N"c, -1, MainFacility, New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, "N")

        ' The log window runs from today to Common.EndOfDayForDate(today), so the edit made
        ' moments earlier falls inside it.
        Dim log As DataTable = New Facility(ConnectionString, "admin", 60).GetChangeLog(MainFacility, DateTime.Today, Common.EndOfDayForDate(DateTime.Today), 60).Tables(0)
        ' Single fails on zero matches and on more than one, so the edit must be logged exactly
        ' once for this baby and field.
        Dim row As DataRow = log.Select("party_id = '" & babyId.ToString & "' and change_field = 'last name'").Single()
        Assert.Equal(last, row("original_value"))
        Assert.Equal(last & "Z", row("new_value"))
        Assert.Equal("admin", row("change_user_id"))
        DeleteBaby(babyId)
    End Sub

    <Fact>
    Public Sub BabyIsFoundInTheListByNameAndMedicalId()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)

        ' Tracked is combined with the last name. The baby qualifies only because AddBaby stored
        ' it with InProgress.
        Dim byName As DataTable = List(MainFacility, Tracked & " AND BF.last_name like '%" & last & "%'")
        Assert.Equal(New List(Of Guid) From {babyId}, Ids(byName))
        ' FullName is built as the last name, a comma and a space, then the first name, e.g. "B…,
        ' Ann".
        Assert.Equal(last & ", Ann", byName.Rows(0)("FullName"))
        Assert.Equal(medId, byName.Rows(0)("IDNumber"))
        Assert.Equal("In Progress", byName.Rows(0)("tracking_status"))

        Assert.Equal(New List(Of Guid) From {babyId}, Ids(List(MainFacility, " AND MEDI.IDNumber like '%" & medId & "%'")))
        ' Appending "X" to the medical id matches nothing, because the pattern needs the whole id
        ' followed by "X".
        Assert.Empty(List(MainFacility, " AND MEDI.IDNumber like '%" & medId & "X%'").Rows)
        Assert.Contains(medId, New babyList(ConnectionString, "admin", 60).MedicalIDLookup(MainFacility, medId))
        DeleteBaby(babyId)
    End Sub

    <Fact>
    Public Sub StateFolderKeepsOnlyBabiesInThatStateOrBelow()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Dim byName As String = " AND BF.last_name like '%" & last & "%'"
        Dim bl As New babyList(ConnectionString, "admin", 60)

        ' Listing under the ActionNeeded folder and then the AllChildren folder each still returns
        ' the one InpatientState baby, so both folders contain that state.
        bl.fillBabyListDataSet(MainFacility, New DateTime(1000, 1, 1), New DateTime(1000, 1, 1), False, byName, ActionNeeded, "N", -1, -1, -1, -1)
        Assert.Equal(1, bl.BabyListDataSet.Tables(0).Rows.Count)
        bl.fillBabyListDataSet(MainFacility, New DateTime(1000, 1, 1), New DateTime(1000, 1, 1), False, byName, AllChildren, "N", -1, -1, -1, -1)
        Assert.Equal(1, bl.BabyListDataSet.Tables(0).Rows.Count)

        ' The dataset's named command runs with the state code, and the built clause comes back in
        ' the @babyStateWhereClause parameter.
        Dim cmd As SqlCommand = bl.BabyListDataSet.ExecuteNonQuery("cmdBabyStateWhereClause", Common.Hash("stateCode", InpatientState))
        Dim clause As String = CStr(cmd.Parameters("@babyStateWhereClause").Value)
        ' Both sides are upper-cased because the clause may write Guids in either case. It holds
        ' the inpatient code and not the ActionNeeded code.
        Assert.Contains(InpatientState.ToString().ToUpper(), clause.ToUpper())
        Assert.DoesNotContain(ActionNeeded.ToString().ToUpper(), clause.ToUpper())

        ' Born outside the date range: not listed.
        bl.fillBabyListDataSet(MainFacility, New DateTime(2026, 4, 1), New DateTime(2026, 4, 30), False, byName, Guid.Empty, "N", -1, -1, -1, -1)
        Assert.Empty(bl.BabyListDataSet.Tables(0).Rows)
        DeleteBaby(babyId)
    End Sub

    <Fact>
    Public Sub MilestoneListShowsTheMilestoneTheBabyStandsAt()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Try
            ' Diagnostics alone are no screening.
            Exec("insert into Event (id, baby_id, event_date, event_type) values (@p0, @p1, @p2, 'D')", Guid.NewGuid(), babyId, New DateTime(2026, 3, 20))
            ' The fragment as the baby list builds it in milestone mode.
            Dim where As String = "dbo.vwBabyFullForFacility.birth_datetime >= '2026-03-01 00:00:00' and dbo.vwBabyFullForFacility.birth_datetime <= '2026-03-31 23:59:59' and dbo.vwBabyFullForFacility.facility_id = '" &
                                  MainFacility.ToString() & "'  AND medical_id like '%" & medId & "%' AND BF.last_name like '%" & last & "%'"
            Dim bl As New babyList(ConnectionString, "admin", 60)
            Dim t As DataTable = bl.GetMileStoneBabyList(MainFacility, where, ActionNeeded, 1, 3, 6).Tables("procBabyListSelect")
            Assert.Equal(New List(Of Guid) From {babyId}, Ids(t))
            ' With arguments 1, 3 and 6, the baby stands at milestone 1.
            Assert.Equal(1, Convert.ToInt32(t.Rows(0)("milestone")))
            ' The expected target is exactly one month after the birth time AddBaby stores, which
            ' matches the first of the three milestone numbers.
            Assert.Equal(New DateTime(2026, 4, 4, 10, 0, 0), t.Rows(0)("target"))
            ' The baby list names every column the milestone list returns.
            Assert.DoesNotContain(t.Columns.Cast(Of DataColumn)(), Function(c) {"screened", "identified", "enrolled"}.Contains(c.ColumnName))
            ' The same query with a further argument of 2 returns no rows for this baby.
            Assert.Empty(bl.GetMileStoneBabyList(MainFacility, where, ActionNeeded, 1, 3, 6, 2).Tables("procBabyListSelect").Rows)
        Finally
            DeleteBaby(babyId)
        End Try
    End Sub

    <Fact>
    Public Sub TransferMovesTheBabyToTheOtherFacility()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Dim other As Guid = NewFacility("Other " & last)
        Try
            Dim bt As New BabyTransfer(ConnectionString, "admin", 60)
            ' The transfer record is keyed by column name. centralized_db_transfer "Y" and an
            ' empty user_id are passed as the desktop client passes them.
            Dim ht As New Hashtable From {{"baby_id", babyId}, {"from_facility", MainFacility}, {"to_facility", other},
                                         {"transfered_date", DateTime.Today}, {"reason", "moved"}, {"change_user_id", "admin"},
                                         {"centralized_db_transfer", "Y"}, {"user_id", Guid.Empty}}
            ' The transfer record is written first, then the responsible facility is changed. Each
            ' step's ErrorMessages become the assertion message.
            Assert.True(bt.AddOrUpdateBabyTransferRecord(ht), bt.ErrorMessages)
            Assert.True(bt.ChangeBabyResponsibleFacility(babyId, InProgress, InpatientState, MainFacility, other, True, Guid.Empty, "admin"), bt.ErrorMessages)

            ' The transfer list resolves the destination's name, which NewFacility set to "Other "
            ' plus the baby's last name.
            Dim transfers As DataTable = bt.getBabyTransferDataSet(babyId).Tables("procBabyTransferSelect")
            Assert.Equal("Other " & last, transfers.Rows(0)("to_facility_name"))
            Dim byName As String = " AND BF.last_name like '%" & last & "%'"
            ' After the move, the main facility's normal list has no row for the baby.
            Assert.Empty(List(MainFacility, byName).Rows)
            ' The destination facility now lists the baby.
            Assert.Equal(New List(Of Guid) From {babyId}, Ids(List(other, byName)))
            ' The main facility still lists the baby when asked for its transfer list with "Y".
            Assert.Equal(New List(Of Guid) From {babyId}, Ids(List(MainFacility, byName, "Y")))
        Finally
            DeleteBaby(babyId)
            DropFacility(other)
        End Try
    End Sub

    ' The baby screen's Birth Facility list offers a facility shown in lists, not one hidden from them.
    <Fact>
    Public Sub BirthFacilityListLeavesOutHiddenFacilities()
        Dim shown As Guid = Guid.NewGuid(), hidden As Guid = Guid.NewGuid()
        For Each f As Guid In New Guid() {shown, hidden}
            ' Both facilities are added with fresh names. Only the visibility differs, 1 for the
            ' shown one and 0 for the hidden one, passed as Short.
            Call New Facility(ConnectionString, "admin", 60).AddFacility(Common.Hash("id", f, "party_name", "F " & f.ToString("N"), "alt_id", DBNull.Value,
                "aggregate_site_id", DBNull.Value, "facility_type", New Guid("FFF0BBBB-FA1C-4398-9230-045D3CE59601"), "visibility", If(f = shown, 1S, 0S), "change_user_id", "admin"))
        Next
        Try
            ' The Birth Facility list for Default2Stage is read as ids so the two new facilities
            ' can be looked up in it.
            Dim listed As List(Of Guid) = Ids(New babyDetail(ConnectionString, "admin", 60).fillDropDownList(Default2Stage).Tables("procBabyAddSelectFacility"))
            Assert.Contains(shown, listed)
            Assert.DoesNotContain(hidden, listed)
        Finally
            DropFacility(shown)
            DropFacility(hidden)
        End Try
    End Sub

    <Fact>
    Public Sub DeletedBabyLeavesTheList()
        Dim last As String = Nothing, medId As String = Nothing
        Dim facility As Guid = NewFacility("Deleting")
        Try
            Dim babyId As Guid = AddBaby(last, medId, facility)
            Dim bl As New babyList(ConnectionString, "admin", 60)
            ' BabyFacilityCount returns a Long, hence 1L. The facility is new, so the added baby
            ' is its only one.
            Assert.Equal(1L, bl.BabyFacilityCount(facility, False))
            bl.babyDelete(babyId)
            Assert.Empty(List(facility, "").Rows)
            ' After babyDelete, the facility's list is empty and its count drops to 0.
            Assert.Equal(0L, bl.BabyFacilityCount(facility, False))
            ' The deleted baby's medical id no longer counts as a duplicate at that facility.
            Assert.False(New PersonInfo(ConnectionString, "admin", 60).isDuplicateMedId(Guid.NewGuid(), facility, medId, "Y"c))
        Finally
            DropFacility(facility)
        End Try
    End Sub

    <Fact>
    Public Sub StateTreeCountsTheFacilityBabiesInEachFolder()
        Dim last As String = Nothing, medId As String = Nothing
        Dim facility As Guid = NewFacility("Counting")
        Dim babyId As Guid = AddBaby(last, medId, facility)
        Try
            ' The tree counts babies born within the given range at this facility only. The
            ' facility is new, so each folder's count comes from the one added baby.
            Dim tree As DataTable = New StateTreeView(ConnectionString).getTreeViewDataSet(facility, New DateTime(2026, 1, 1), New DateTime(2026, 12, 31), True).Tables("procStateSelect")
            ' str_code is compared in upper case, as state codes are stored that way in this
            ' table.
            Dim count = Function(state As Guid) CInt(tree.Select("str_code = '" & state.ToString().ToUpper() & "'")(0)("BabyCount"))
            Assert.Equal(1, count(InpatientState))
            Assert.Equal(1, count(ActionNeeded))
            ' A third state folder that does not contain this baby counts 0.
            Assert.Equal(0, count(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59649")))
            ' A range starting after the birth drops the baby from the inpatient count.
            tree = New StateTreeView(ConnectionString).getTreeViewDataSet(facility, New DateTime(2026, 4, 1), New DateTime(2026, 12, 31), True).Tables("procStateSelect")
            Assert.Equal(0, count(InpatientState))
        Finally
            DeleteBaby(babyId)
            DropFacility(facility)
        End Try
    End Sub

    <Fact>
    Public Sub MedicalIdIsADuplicateOnlyForAnotherBabyAtTheSameFacility()
        Dim last As String = Nothing, medId As String = Nothing
        Dim babyId As Guid = AddBaby(last, medId)
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' A different baby id at the same facility makes the medical id a duplicate.
        Assert.True(pi.isDuplicateMedId(Guid.NewGuid(), MainFacility, medId, "Y"c))
        ' The baby's own id does not count against itself.
        Assert.False(pi.isDuplicateMedId(babyId, MainFacility, medId, "Y"c))
        ' An unknown facility holds no babies, so the id is not a duplicate there.
        Assert.False(pi.isDuplicateMedId(Guid.NewGuid(), Guid.NewGuid(), medId, "Y"c))
        ' Appending "9" gives an id no baby has, which shows the check is exact and not a prefix
        ' match.
        Assert.False(pi.isDuplicateMedId(Guid.NewGuid(), MainFacility, medId & "9", "Y"c))
        DeleteBaby(babyId)
    End Sub

    <Fact>
    Public Sub AltIdIsADuplicateOnlyForAnotherPartyAtTheFacility()
        ' "A" plus 12 hex characters gives an alt id no other party has.
        Dim alt As String = "A" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        Dim first As Guid = pi.AddPerson(Common.Hash("last_name", "Alt", "first_name", "One", "alt_id", alt, "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        Dim mp As New MedicalPersons(ConnectionString, 60)
        Dim info As String = Nothing
        ' Another person id with the same alt id at MainFacility is a conflict. info is filled
        ' with the existing holder's "last, first" name.
        Assert.True(mp.AltIDExistsForAnotherPerson(alt, Guid.Empty, MainFacility, Guid.NewGuid(), "Alt", "Two", Nothing, Nothing, info))
        Assert.Contains("Alt, One", info)
        ' Passing the holder's own id gives no conflict, even with the same alt id.
        Assert.False(mp.AltIDExistsForAnotherPerson(alt, Guid.Empty, MainFacility, first, "Alt", "One", Nothing, Nothing, info))
        pi.DeletePerson(first)
    End Sub
End Class
