Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' Combining two records (MedicalPersons.ReplaceItem, as 008 MergeTogether and FixSystemPersonCtl
' call it), whether a system person is known only to this facility, and the nursery-group lists
' of the typed DataSet (NurseryGroupDataSet), against the databases the SQL Server stand-in serves.
Public Class DbMergeTogetherTests
    ''' <summary>
    ''' Fixed ids of rows the tests read but never create or delete, so the database must already
    ''' hold them; a later assert expects the MainFacility row to be named "Main Facility".
    ''' </summary>
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly NeedInpatientScreening As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly InpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly InProgress As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
    Private Shared ReadOnly BirthMother As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59642")
    Private Shared ReadOnly Screener As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59648")
    Private Shared ReadOnly TEOAE As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59601")
    Private Shared ReadOnly Pass As New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59601")
    Private Shared ReadOnly NICU As New Guid("5241E709-B9F6-512A-8CD1-90E8E82E54E4")
    Private Shared ReadOnly WellBaby As New Guid("9986754A-8252-52A1-B5D0-5136E504682E")

    ' A baby added the way the baby screen adds one; the name and medical id are fresh.
    Private Shared Function AddBaby(ByRef medId As String) As Guid
        ' The medical id is handed back through the ByRef parameter so the merge test can check
        ' which record's id survives.
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        ' The 32-hex-digit "N" form gives two unrelated slices: characters 0–9 suffix the name and
        ' 10–19 the medical id. For example, "0123456789abcdef0123…" gives name "C0123456789" and
        ' medical id "Mabcdef0123".
        Dim fresh As String = Guid.NewGuid().ToString("N")
        medId = "M" & fresh.Substring(10, 10)
        ' Every other argument is a constant, so two babies added here differ only in id, name,
        ' medical id and the final timestamp.
        bd.BabyDetailInsert(id, "C" & fresh.Substring(0, 10), "Ann", "", medId, NeedInpatientScreening,
                            MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "", 3200, "N"c, -1, MainFacility,
                            New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, InProgress, DateTime.Now)
        Return id
    End Function

    ' One inpatient screening test of the baby, by the screener given (Guid.Empty: none). Returns its id.
    Private Shared Function AddTest(baby As Guid, screenerId As Guid) As Guid
        ' The baby's screening ("S") data is loaded first; insertEventTest then works on that
        ' in-memory set until SaveData writes it.
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "S")
        ' It starts as Guid.Empty and is returned as the insert call leaves it.
        Dim testId As Guid
        ' Each call makes its own event id. The test time is five minutes back. Passing
        ' GetErrorMessages as the assert message shows why a failed insert failed.
        Assert.True(etf.insertEventTest(etf.GetNextGuid(), MainFacility, "Main Facility", InpatientStage, "Inpatient", Guid.Empty, "S", "Screening",
                                        testId, TEOAE, "", screenerId, "", "L", "", Pass, "", "N", "", "", "", "", "", -1, "", -1, "",
                                        DateTime.Now.AddMinutes(-5), "admin", " "c), etf.GetErrorMessages())
        ' Without this save no Test row exists, and the merge asserts that query Test and Event
        ' directly would find nothing.
        Assert.True(etf.SaveData(), etf.GetErrorMessages())
        Return testId
    End Function

    ' A screener known to the facility, added as the medical persons screen adds one (pi deletes it).
    Private Shared Function AddScreener(pi As PersonInfo, last As String, altId As String, facility As Guid) As Guid
        ' Common.Hash takes alternating column names and values. The alt_id given here is the code
        ' a replacement can carry over to the surviving person.
        Return pi.AddPerson(Common.Hash("last_name", last, "first_name", "Sam", "is_person", "Y", "deleted", "N",
                                                                                   "gender", "M", "system_use_type", Screener, "alt_id", altId, "change_user_id", "admin"), facility)
    End Function

    Private Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function Count(sql As String, ParamArray values() As Object) As Integer
        ' A count(*) query always yields one row, so the conversion never sees Nothing.
        Return Convert.ToInt32(Scalar(sql, values))
    End Function

    Private Shared Function NewFacility(name As String) As Guid
        Dim id As Guid = Guid.NewGuid()
        ' The Party row is written before the Facility row under the same id; DropFacility removes
        ' them in the reverse order.
        Scalar("insert into Party (id, is_person, party_name, deleted) values (@p0, 'N', @p1, 'N')", id, name)
        Scalar("insert into Facility (id, is_person, party_name, deleted) values (@p0, 'N', @p1, 'N')", id, name)
        Return id
    End Function

    Private Shared Sub DropFacility(id As Guid)
        ' Rows that name the facility go first: links of persons known to it, then contact roles
        ' for it. Only then do the Facility and Party rows go.
        Scalar("delete from Party_Known_To_Facility where facility_id = @p0", id)
        Scalar("delete from Contact_Role where for_party_id = @p0", id)
        Scalar("delete from Facility where id = @p0", id)
        Scalar("delete from Party where id = @p0", id)
    End Sub

    <Fact>
    Public Sub CombinedBabyKeepsTheFirstRecordsTestsAndContacts()
        ' Both must be declared before the calls because AddBaby fills them by reference.
        Dim medA As String = Nothing, medB As String = Nothing
        Dim babyA As Guid = AddBaby(medA), babyB As Guid = AddBaby(medB)
        ' Only record 1 gets a test, so finding that test under record 2 afterwards shows the
        ' combine moved it.
        Dim testA As Guid = AddTest(babyA, Guid.Empty)
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' Putting medA in the last name keeps the mother unique between runs.
        Dim motherId As Guid = pi.AddPerson(Common.Hash("last_name", "Merge" & medA, "first_name", "Mary", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        Dim contacts As New Contacts(ConnectionString, babyA, "B", "A")
        ' Session variables are set before LoadData, and FinishTrans commits the added role; msg
        ' carries any failure text into the assert.
        contacts.SetSessionVariables("admin", 60)
        contacts.LoadData(babyA)
        Dim msg As String = ""
        Assert.True(contacts.AddContactRole(motherId, BirthMother, msg), msg)
        Assert.True(contacts.FinishTrans(msg), msg)

        ' Record 1 (babyA) is combined into record 2 (babyB), as the baby list's Combine does.
        Dim rows As Long = New MedicalPersons(ConnectionString, 60).ReplaceItem(babyA, babyB, True, CShort(Merger.MergeViews.Baby), String.Empty)

        ' ReplaceItem returns a row count; the test only requires it to be nonzero.
        Assert.True(rows > 0)
        Assert.Equal(0, Count("select count(*) from Baby where id = @p0", babyA))
        ' The test's event now belongs to the kept baby.
        Assert.Equal(babyB, CType(Scalar("select e.baby_id from Test t join Event e on e.id = t.event_id where t.ID = @p0", testA), Guid))
        contacts = New Contacts(ConnectionString, babyB, "B", "A")
        contacts.SetSessionVariables("admin", 60)
        contacts.LoadData(babyB)
        Assert.Contains(contacts.GetDataSet().Tables("procContactsSelectForParty").Rows.Cast(Of DataRow),
                        Function(r) CType(r("PersonID"), Guid) = motherId AndAlso r("Role").ToString() = "Birth Mother")
        ' The kept record keeps its own medical id and is known once to the facility.
        Assert.Equal(medB, Scalar("select IDNumber from Person_Assigned_Medical_ID_for_Birth_at_Facility where person_id = @p0", babyB))
        ' Exactly one medical id row means record 1's id was not copied onto record 2.
        Assert.Equal(1, Count("select count(*) from Person_Assigned_Medical_ID_for_Birth_at_Facility where person_id = @p0", babyB))
        Assert.Equal(1, Count("select count(*) from Party_Known_To_Facility where party_id = @p0", babyB))
        ' Record 1 keeps no contact roles; they now appear under babyB.
        Assert.Equal(0, Count("select count(*) from Contact_Role where for_party_id = @p0", babyA))

        ' babyA has no Baby row left, so only its Party row is deleted directly.
        Call New babyList(ConnectionString, "admin", 60).babyDelete(babyB)
        Scalar("delete from Party where id = @p0", babyA)
        pi.DeletePerson(motherId)
    End Sub

    <Fact>
    Public Sub ReplacedScreenerIsGoneAndTheirTestsNameTheReplacement()
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' Eight hex characters make the names and codes unique per run.
        Dim fresh As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim generated As Guid = AddScreener(pi, "G" & fresh, "G" & fresh, MainFacility)
        Dim proper As Guid = AddScreener(pi, "Proper" & fresh, "P" & fresh, MainFacility)
        Dim medId As String = Nothing
        Dim baby As Guid = AddBaby(medId)
        ' The test names the screener that is about to be replaced.
        Dim testId As Guid = AddTest(baby, generated)

        ' As FixSystemPersonCtl replaces an item, keeping its code.
        Dim rows As Long = New MedicalPersons(ConnectionString, 60).ReplaceItem(generated, proper, True, CShort(Merger.MergeViews.System_Person), "G" & fresh)

        ' With the System_Person view and code "G"&fresh, the expected result is this: the test
        ' names the proper screener, the replaced person is gone, the proper one takes the "G"
        ' code in place of its own "P" code, and the proper one stays known to MainFacility
        ' exactly once.
        Assert.True(rows > 0)
        Assert.Equal(proper, CType(Scalar("select screener_id from Test where ID = @p0", testId), Guid))
        Assert.Equal(0, Count("select count(*) from Person where id = @p0", generated))
        Assert.Equal("G" & fresh, Scalar("select alt_id from Person where id = @p0", proper))
        Assert.Equal(1, Count("select count(*) from Party_Known_To_Facility where party_id = @p0 and facility_id = @p1", proper, MainFacility))
        Assert.Equal(0, Count("select count(*) from Party_Known_To_Facility where party_id = @p0", generated))

        Call New babyList(ConnectionString, "admin", 60).babyDelete(baby)
        ' Only the Party row of the replaced screener is left to remove.
        Scalar("delete from Party where id = @p0", generated)
        pi.DeletePerson(proper)
    End Sub

    ' As Tools > Unknown Codes replaces a placeholder facility that an event uses: it is in use, and
    ' the replacement takes its events and its code.
    <Fact>
    Public Sub ReplacedPlaceholderFacilityIsInUseAndItsEventsMoveToTheReplacement()
        Dim fresh As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim placeholder As Guid = NewFacility("U" & fresh), kept As Guid = NewFacility("Clinic " & fresh)
        ' The placeholder's code is its own name, and the replacement is expected to take it.
        Scalar("update Facility set alt_id = @p1 where id = @p0", placeholder, "U" & fresh)
        Dim medId As String = Nothing
        Dim baby As Guid = AddBaby(medId)
        Dim testId As Guid = AddTest(baby, Guid.Empty)
        ' The event is moved onto the placeholder so that it counts as in use before the
        ' replacement.
        Scalar("update Event e join Test t on t.event_id = e.id set e.facility_id = @p1 where t.ID = @p0", testId, placeholder)
        Dim mp As New MedicalPersons(ConnectionString, 60)
        Dim usage As String = ""

        ' usage is filled by reference, and the same variable is reused after the replacement.
        Assert.True(mp.SystemItemIsBeingUsed(placeholder, CShort(Merger.MergeViews.Facility), usage, True))
        mp.ReplaceItem(placeholder, kept, False, CShort(Merger.MergeViews.Facility), "U" & fresh)

        Assert.Equal(kept, CType(Scalar("select e.facility_id from Event e join Test t on t.event_id = e.id where t.ID = @p0", testId), Guid))
        ' Once its events have moved, the placeholder is no longer reported in use.
        Assert.False(mp.SystemItemIsBeingUsed(placeholder, CShort(Merger.MergeViews.Facility), usage, True))
        Assert.Equal("U" & fresh, Scalar("select alt_id from Facility where id = @p0", kept))

        Call New babyList(ConnectionString, "admin", 60).babyDelete(baby)
        DropFacility(placeholder)
        DropFacility(kept)
    End Sub

    <Fact>
    Public Sub ScreenerKnownToAnotherFacilityIsNotKnownExclusively()
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        Dim fresh As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim mp As New MedicalPersons(ConnectionString, 60)
        Dim screenerId As Guid = AddScreener(pi, "K" & fresh, "K" & fresh, MainFacility)
        Dim other As String = Nothing
        ' While only MainFacility knows the screener, the call returns False and sets other to "".
        Assert.False(mp.SystemPersonKnownToOtherFacilities(screenerId, MainFacility, False, other))
        Assert.Equal("", other)

        Dim clinic As Guid = NewFacility("Clinic " & fresh)
        ' The clinic link is what makes the screener known to another facility.
        mp.AddPersonKnownToFacility(screenerId, clinic, Guid.Empty, "admin")
        Assert.True(mp.SystemPersonKnownToOtherFacilities(screenerId, MainFacility, False, other))
        ' other receives the other facility's name.
        Assert.Equal("Clinic " & fresh, other)
        ' Seen from the clinic, the main facility is the other one.
        Assert.True(mp.SystemPersonKnownToOtherFacilities(screenerId, clinic, False, other))
        Assert.Equal("Main Facility", other)

        pi.DeletePerson(screenerId)
        DropFacility(clinic)
    End Sub

    <Fact>
    Public Sub FacilitiesOfTheSameGroupDoNotCountAsOthers()
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        Dim fresh As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim mp As New MedicalPersons(ConnectionString, 60)
        Dim clinic As Guid = NewFacility("Clinic " & fresh)
        Dim group As Guid = Guid.NewGuid()
        ' MainFacility and the clinic are placed in one fresh group.
        Scalar("insert into Facility_Group (id, description) values (@p0, @p1)", group, "Group " & fresh)
        Scalar("insert into Facility_In_Group (group_id, facility_id) values (@p0, @p1)", group, MainFacility)
        Scalar("insert into Facility_In_Group (group_id, facility_id) values (@p0, @p1)", group, clinic)
        Dim screenerId As Guid = AddScreener(pi, "F" & fresh, "F" & fresh, MainFacility)
        mp.AddPersonKnownToFacility(screenerId, clinic, Guid.Empty, "admin")

        Dim other As String = Nothing
        ' Asked for the group with True, both facilities belong to it, so neither counts as
        ' another facility.
        Assert.False(mp.SystemPersonKnownToOtherFacilities(screenerId, group, True, other))
        ' Asked for MainFacility alone with False, the clinic counts as another facility again.
        Assert.True(mp.SystemPersonKnownToOtherFacilities(screenerId, MainFacility, False, other))

        pi.DeletePerson(screenerId)
        ' The group links are removed before the group itself.
        Scalar("delete from Facility_In_Group where group_id = @p0", group)
        Scalar("delete from Facility_Group where id = @p0", group)
        DropFacility(clinic)
    End Sub

    <Fact>
    Public Sub NurseryGroupListsTheNurseriesInAndNotInIt()
        Dim ng As New NurseryGroup(ConnectionString)
        ' A fresh group name per run keeps the lists free of other runs' nurseries.
        Dim group As Guid = ng.CreateNurseryGroup("Group " & Guid.NewGuid().ToString("N").Substring(0, 8), New DateTime(1900, 1, 1))
        Assert.True(ng.AddNurseryToNurseryGroup(group, NICU), ng.ErrorMessage)

        Dim ds As New NurseryGroupDataSet(ConnectionString)
        ' One call fills both named tables, each filtered by the group_id in the hash.
        ds.Fill(Common.Hash("group_id", group), "procNurseryInGroupSelect", "procNurseryNotInGroup")

        Dim inGroup As DataRow() = ds.procNurseryInGroupSelect.Rows.Cast(Of DataRow).ToArray()
        ' A fresh group holds only the nursery just added.
        Assert.Single(inGroup)
        Assert.Equal(group, CType(inGroup(0)("group_id"), Guid))
        Assert.Equal(NICU, CType(inGroup(0)("nursery_id"), Guid))
        Dim notIn As List(Of Guid) = ds.procNurseryNotInGroup.Rows.Cast(Of DataRow).Select(Function(r) CType(r("nursery_id"), Guid)).ToList()
        Assert.Contains(WellBaby, notIn)
        Assert.DoesNotContain(NICU, notIn)
        ' Every row of the not-in list carries the group that was asked about.
        Assert.All(ds.procNurseryNotInGroup.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(group, CType(r("group_id"), Guid)))

        Assert.True(ng.DeleteNurseryGroup(group), ng.ErrorMessage)
    End Sub

    ' A group obsoleted on a machine that writes dates day first keeps the day it was obsoleted.
    <Fact>
    Public Sub NurseryGroupObsoletedOnADayFirstMachineKeepsItsDate()
        Dim ng As New NurseryGroup(ConnectionString)
        ' The thread's culture is saved so it can be restored.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Dim group As Guid
        Try
            ' en-GB writes dates day first, so 3 April 2027 becomes "03/04/2027". Reading that
            ' month first would store 4 March instead.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            group = ng.CreateNurseryGroup("Group " & Guid.NewGuid().ToString("N").Substring(0, 8), New DateTime(2027, 4, 3))
        Finally
            ' Restoring in Finally keeps later tests on this thread in the original culture, even
            ' when the create throws.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try

        ' A Guid.Empty result means the create failed, and ErrorMessage says why.
        Assert.True(group <> Guid.Empty, ng.ErrorMessage)
        ' The stored date must still be 3 April 2027.
        Assert.Equal(New DateTime(2027, 4, 3), CDate(Scalar("select date_obsoleted from Nursery_Group where id = @p0", group)))
        Assert.True(ng.DeleteNurseryGroup(group), ng.ErrorMessage)
    End Sub
End Class
