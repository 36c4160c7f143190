Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' Letters through 003's LetterGenerator (as the letter screens call it): request a letter for a
' baby, see it pending, generate its RTF text, mark it printed, see it in the history and resend
' it; then the rules they rest on: the letters a state change requests (only those the facility
' uses), a pending letter is not requested twice, letters of babies still in inpatient screening,
' never-print letters, and a facility's own template.
Public Class DbLetterTests
    ''' <summary>
    ''' Fixed ids of rows the tests expect the database to hold already: the facility, its protocol,
    ''' baby states and stage, status, contact role, language and letters. Every baby a test adds
    ''' uses these.
    ''' </summary>
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly NeedInpatientScreening As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly NeedOutpatientAppointment As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59650")
    Private Shared ReadOnly InpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly InProgress As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
    Private Shared ReadOnly PrimaryContact As New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657")
    Private Shared ReadOnly English As New Guid("CCCCBBBB-FA1C-4398-9230-045D3CE59600")
    Private Shared ReadOnly InpatientPassPC As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59800")
    Private Shared ReadOnly CustomLetter1PC As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59816")
    ''' <summary>
    ''' Both date bounds of LetterHistory in History below; the tests rely on these bounds returning
    ''' the baby's whole history.
    ''' </summary>
    Private Shared ReadOnly NoDate As New Date(1000, 1, 1)

    ' A baby waiting for inpatient screening, with its mother as primary contact (she has an
    ' address). Returns the baby's id; last is the family's name.
    Private Shared Function AddBabyWithMother(ByRef last As String) As Guid
        ' GetNextGuid supplies the baby's id before the insert, so the id is known to the contact
        ' and letter calls that follow.
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        ' The 32 hex digits of a new Guid make the names unique for each run. The first 10 follow
        ' "L" to make an 11-character family name; the next 10 go into the "M" field. Name checks
        ' in the tests then cannot match rows left by other tests.
        Dim fresh As String = Guid.NewGuid().ToString("N")
        last = "L" & fresh.Substring(0, 10)
        ' The baby starts in NeedInpatientScreening at MainFacility, on Default2Stage, at
        ' InpatientStage, InProgress. Its first name and fixed birth time are what the generated
        ' letter text is checked against.
        bd.BabyDetailInsert(id, last, "Ann", "", "M" & fresh.Substring(10, 10), NeedInpatientScreening,
                            MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "", 3200, "N"c, -1, MainFacility,
                            New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            Default2Stage, InpatientStage, InProgress, DateTime.Now)
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        ' The mother gets the baby's family name, so the letters' Contact_FullName is her first
        ' name, a space, then that family name.
        Dim motherId As Guid = pi.AddPerson(Common.Hash("last_name", last, "first_name", "Mary", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        ' A letter to her needs an address; GeneratedLetterCarriesTheBabysAndTheRecipientsData
        ' looks for these lines in the RTF.
        pi.AddAddress(Common.Hash("party_id", motherId, "line_1", "1 Main St", "city", "Logan", "state", "UT", "zip", "84321", "change_user_id", "admin"))
        ' The role is added through Contacts loaded for the baby: session variables are set, then
        ' LoadData, then AddContactRole and FinishTrans. Each returns False with msg filled on
        ' failure, so the assert shows why.
        Dim contacts As New Contacts(ConnectionString, id, "B", "A")
        contacts.SetSessionVariables("admin", 60)
        contacts.LoadData(id)
        Dim msg As String = ""
        Assert.True(contacts.AddContactRole(motherId, PrimaryContact, msg), msg)
        Assert.True(contacts.FinishTrans(msg), msg)
        Return id
    End Function

    ' A letter generator of the main facility that includes babies still in inpatient screening.
    Private Shared Function NewGenerator() As LetterGenerator
        ' GenerateForIPBabies is set to True because the baby made above is still in inpatient
        ' screening. LettersOfBabiesInInpatientScreeningWaitUnlessIncluded shows its letters are
        ' hidden when the flag is False.
        Dim gen As New LetterGenerator(ConnectionString, MainFacility, "admin", 60, New Hashtable)
        gen.GenerateForIPBabies = True
        Return gen
    End Function

    ''' <summary>
    ''' Lists the baby's pending letters from the "procPendingLetters" table. The three ByRef
    ''' outputs of PendingLetters are not read.
    ''' </summary>
    Private Shared Function Pending(gen As LetterGenerator, baby As Guid) As List(Of DataRow)
        Dim ei As Boolean, other As Integer, started As Date
        Dim ds As DataSet = gen.PendingLetters("B"c, baby, MainFacility, ei, other, started, Common.DATE_NULL)
        Return ds.Tables("procPendingLetters").Rows.Cast(Of DataRow).ToList()
    End Function

    ''' <summary>
    ''' Printed and never-print letters of the baby, taken from the first table of LetterHistory.
    ''' </summary>
    Private Shared Function History(gen As LetterGenerator, baby As Guid) As List(Of DataRow)
        Return gen.LetterHistory("B", baby, NoDate, NoDate).Tables(0).Rows.Cast(Of DataRow).ToList()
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

    <Fact>
    Public Sub RequestedLetterIsPendingForTheBabyAndItsRecipient()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()

        ' Letter ids go to RequestLetters as a string; it returns how many letters it requested,
        ' here the single one.
        Assert.Equal(1, gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual))

        Dim row As DataRow = Pending(gen, baby).Single()
        Assert.Equal("Inpatient Pass PC", row("Letter_title"))
        Assert.Equal("Mary " & last, row("Contact_FullName"))
        Assert.Equal(InpatientPassPC, CType(row("Letter_id"), Guid))
        ' A requested letter has no copy text yet; Letter_Copy_generated_on stays null until
        ' GenerateLetterTextForQueue runs.
        Assert.True(row.IsNull("Letter_Copy_generated_on"))
    End Sub

    <Fact>
    Public Sub GeneratedLetterCarriesTheBabysAndTheRecipientsData()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual)

        ' GenerateLetterTextForQueue returns a Long count, one for the one letter queued for this
        ' baby.
        Assert.Equal(1L, gen.GenerateLetterTextForQueue(MainFacility, baby, New Hashtable))

        Dim row As DataRow = Pending(gen, baby).Single()
        Assert.Equal("RTF", row("data_format"))
        Dim format As Integer
        ' RetrieveArchivedLetterData fills format through its ByRef argument; the value 1 is
        ' expected alongside a data_format of "RTF".
        Dim rtf As String = CStr(gen.RetrieveArchivedLetterData(CType(row("Letter_Copy_id"), Guid), format))
        Assert.Equal(1, format)
        Assert.StartsWith("{\rtf1", rtf)
        ' The merge fields bring in the baby's name, its formatted birth date and the birth
        ' facility's name.
        Assert.Contains("Your baby Ann " & last & ", born 3/4/2026 at Main Facility", rtf)
        Assert.Contains("Dear Mary " & last & ",", rtf)
        Assert.Contains("1 Main St", rtf)
        Assert.Contains("Logan, UT 84321", rtf)
    End Sub

    <Fact>
    Public Sub PrintedLetterIsInTheHistoryAndItsResendIsPendingWithTheSameText()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual)
        gen.GenerateLetterTextForQueue(MainFacility, baby, New Hashtable)
        Dim copy As Guid = CType(Pending(gen, baby).Single()("Letter_Copy_id"), Guid)

        ' "Y" marks the copy printed, which moves it from the pending list into the history with a
        ' printed date.
        gen.PendingLetterStateChange(copy, "Y")

        Assert.Empty(Pending(gen, baby))
        Dim printed As DataRow = History(gen, baby).Single()
        Assert.Equal(copy, CType(printed("Letter_Copy_id"), Guid))
        Assert.False(printed.IsNull("Letter_Copy_Printed_on"))
        Assert.Equal("RTF", printed("data_format"))
        Assert.Equal("Mary " & last, printed("Contact_FullName"))

        ' AddResendLetter returns the id of a new pending copy. The check below shows that its
        ' archived text equals the printed copy's text, not a freshly merged one.
        Dim resent As Guid = gen.AddResendLetter(copy, DateTime.Now, MainFacility)

        Assert.Equal(resent, CType(Pending(gen, baby).Single()("Letter_Copy_id"), Guid))
        Dim f1, f2 As Integer
        Assert.Equal(CStr(gen.RetrieveArchivedLetterData(copy, f1)), CStr(gen.RetrieveArchivedLetterData(resent, f2)))
    End Sub

    <Fact>
    Public Sub LetterToARecipientWithAnAccentedNameKeepsTheName()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        ' The name is changed after the contact is made but before generation, so the letter takes
        ' the name from the database at generation time. The non-ASCII letter must come through
        ' into the RTF unchanged.
        Exec("update Person set first_name = @p0 where last_name = @p1 and first_name = 'Mary'", "Zoë", last)
        Dim gen As LetterGenerator = NewGenerator()
        gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual)
        gen.GenerateLetterTextForQueue(MainFacility, baby, New Hashtable)
        Dim copy As Guid = CType(Pending(gen, baby).Single()("Letter_Copy_id"), Guid)

        Dim format As Integer
        Assert.Contains("Dear Zoë " & last & ",", CStr(gen.RetrieveArchivedLetterData(copy, format)))
    End Sub

    <Fact>
    Public Sub StateChangeRequestsTheLettersOfTheNewState()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        Assert.Empty(Pending(gen, baby))

        ' SetCurrentBaby must succeed before TakeManualTransition; on failure Messages says why.
        ' The fixed transition is expected to move the baby into a state whose letters are the two
        ' refer letters checked below.
        Dim pe As New BabyTransitions(ConnectionString, "admin", 60)
        Assert.True(pe.SetCurrentBaby(baby, NeedInpatientScreening, InProgress), pe.Messages)
        pe.TakeManualTransition(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE596A5"), "missed before discharge", False, "", "", "", New DateTime(1900, 1, 1))

        ' The titles are sorted so the comparison does not depend on the order PendingLetters
        ' returns.
        Dim titles As List(Of String) = Pending(gen, baby).Select(Function(r) r("Letter_title").ToString()).OrderBy(Function(t) t).ToList()
        Assert.Equal({"Inpatient Refer PC", "Inpatient Refer Physician"}, titles)
        ' Only the parent's letter has a recipient: the baby has no primary care provider.
        Assert.Equal("Mary " & last, Pending(gen, baby).Single(Function(r) r("Letter_title").ToString() = "Inpatient Refer PC")("Contact_FullName"))
    End Sub

    <Fact>
    Public Sub LetterStillPendingIsNotRequestedAgainWhenTheStateComesBack()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        ' The baby goes out, back in, then out of NeedInpatientScreening. Entering
        ' NeedOutpatientAppointment a second time while its letters are still pending leaves the
        ' count at 2.
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedOutpatientAppointment, baby)
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedInpatientScreening, baby)
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedOutpatientAppointment, baby)
        Assert.Equal(2, Pending(gen, baby).Count)
        ' LetterExistsForBaby asks whether a copy of the given letter is pending for the baby at
        ' the facility.
        Dim copies As New LetterCopyDataSet(ConnectionString)
        Dim referPC As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59802")
        Assert.True(copies.LetterExistsForBaby(baby, referPC, MainFacility))

        ' Once printed, the next entry into the state requests them again.
        For Each row As DataRow In Pending(gen, baby)
            gen.PendingLetterStateChange(CType(row("Letter_Copy_id"), Guid), "Y")
        Next
        ' Printing both copies makes LetterExistsForBaby false, so it counts only unprinted
        ' copies; that is why the next entry into the state can request them again.
        Assert.False(copies.LetterExistsForBaby(baby, referPC, MainFacility))
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedInpatientScreening, baby)
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedOutpatientAppointment, baby)
        Assert.Equal(2, Pending(gen, baby).Count)
    End Sub

    <Fact>
    Public Sub LettersOfBabiesInInpatientScreeningWaitUnlessIncluded()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual)
        ' The flag is turned off after the request, so it filters the listing, not the requesting:
        ' the letter exists but is hidden.
        gen.GenerateForIPBabies = False
        Assert.Empty(Pending(gen, baby))

        ' Once the baby leaves inpatient screening, the letter shows even with the flag off. The
        ' new state's own letters join it, so Contains is used rather than Single.
        Exec("update Baby set baby_state = @p0 where id = @p1", NeedOutpatientAppointment, baby)
        Assert.Contains(Pending(gen, baby), Function(r) r("Letter_title").ToString() = "Inpatient Pass PC")
    End Sub

    <Fact>
    Public Sub OnlyLettersTheFacilityUsesAreOfferedAndRequestedForAState()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        Dim riskMonitoring As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59656")
        Dim riskMonitorPC As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59814")
        Dim msg As String = ""
        ' Removing a letter from the facility's usage takes effect only once SaveLetterUsage
        ' succeeds. The Finally block adds it back and saves, so the shared data is left as other
        ' tests expect. The last assert checks that both letters are offered again.
        Assert.True(gen.RemoveLetterUsageForFacility({riskMonitorPC}))
        Assert.True(gen.SaveLetterUsage(msg), msg)
        Try
            Dim offered As DataTable = gen.LettersForBabyState(MainFacility, riskMonitoring).Tables("Letter_Is_For_State_And_Baby_Role")
            Assert.Equal({"Risk Monitor Physician"}, offered.Rows.Cast(Of DataRow).Select(Function(r) r("title").ToString()).ToArray())

            ' Entering the state requests only the letter still in use, so exactly one is pending.
            Exec("update Baby set baby_state = @p0 where id = @p1", riskMonitoring, baby)
            Assert.Equal("Risk Monitor Physician", Pending(gen, baby).Single()("Letter_title"))
        Finally
            Assert.True(gen.AddLetterUsageForFacility({riskMonitorPC}))
            Assert.True(gen.SaveLetterUsage(msg), msg)
        End Try
        Assert.Equal(2, gen.LettersForBabyState(MainFacility, riskMonitoring).Tables("Letter_Is_For_State_And_Baby_Role").Rows.Count)
    End Sub

    ' The baby basket asks for the letters of any state with an empty state.
    <Fact>
    Public Sub AnEmptyStateOffersTheLettersOfEveryState()
        ' With Guid.Empty as the state, the rows span more than one state_code.
        Dim offered As DataTable = NewGenerator().LettersForBabyState(MainFacility, Guid.Empty).Tables("Letter_Is_For_State_And_Baby_Role")
        Assert.True(offered.Rows.Cast(Of DataRow).Select(Function(r) r("state_code")).Distinct().Count() > 1)
    End Sub

    <Fact>
    Public Sub NeverPrintLeavesTheQueueForTheHistoryWithoutText()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        gen.RequestLetters(baby, MainFacility, InpatientPassPC.ToString(), LetterGenerator.TransitionType.Manual)
        Dim copy As Guid = CType(Pending(gen, baby).Single()("Letter_Copy_id"), Guid)

        ' "N" (never print) moves the copy to the history without a printed date and without
        ' archived text, as the next asserts show.
        gen.PendingLetterStateChange(copy, "N")

        Assert.Empty(Pending(gen, baby))
        Dim row As DataRow = History(gen, baby).Single()
        Assert.True(row.IsNull("Letter_Copy_Printed_on"))
        Assert.Equal("NO TEXT", row("data_format"))
        Assert.Equal("N", row("archive_exists"))
    End Sub

    <Fact>
    Public Sub FacilitysOwnTemplateIsUsedWithItsMergeFields()
        Dim last As String = Nothing
        Dim baby As Guid = AddBabyWithMother(last)
        Dim gen As LetterGenerator = NewGenerator()
        ' Each template test loads the template metadata on its generator before saving or reading
        ' templates.
        gen.LoadLetterTemplateMetaData()
        ' Before the save, this facility has no template of its own for the letter and language;
        ' the Finally block below deletes the saved one again so this stays true for later runs.
        Assert.Equal(0, gen.GetLetterTemplate(CustomLetter1PC, English, MainFacility).Tables(0).Rows.Count)
        ' In the RTF, the \'ab and \'bb escapes mark the start and end of each merge field name.
        Dim marked As String = "{\rtf1\ansi Hello \'abParent_Name\'bb, a note about \'abBaby_Name\'bb.\par }"
        ' The template is saved as the bytes of the RTF in Encoding.Default, and its new id is
        ' returned.
        Dim template As Guid = gen.SaveRTFLetterTemplate(CustomLetter1PC, English, MainFacility, System.Text.Encoding.Default.GetBytes(marked), "admin", Guid.Empty)
        Try
            ' The composer shows it again with its merge fields in place.
            Dim stored As DataTable = gen.GetLetterTemplate(CustomLetter1PC, English, MainFacility).Tables(0)
            Assert.Equal(template, CType(stored.Rows(0)("id"), Guid))
            Dim text As String = System.Text.Encoding.Default.GetString(CType(stored.Rows(0)("letter_template_file"), Byte()))
            ' InsertMergeFields on the stored text and the template id must give back exactly the
            ' marked text that was saved.
            Assert.Equal(marked, gen.InsertMergeFields(text, template))

            gen.RequestLetters(baby, MainFacility, CustomLetter1PC.ToString(), LetterGenerator.TransitionType.Manual)
            gen.GenerateLetterTextForQueue(MainFacility, baby, New Hashtable)
            Dim format As Integer
            Dim rtf As String = CStr(gen.RetrieveArchivedLetterData(CType(Pending(gen, baby).Single()("Letter_Copy_id"), Guid), format))
            ' Merging replaces only the two marked fields; every other character of the template
            ' is unchanged.
            Assert.Equal("{\rtf1\ansi Hello Mary " & last & ", a note about Ann " & last & ".\par }", rtf)
        Finally
            Assert.True(gen.DeleteCustomLetterTemplate(template))
        End Try
    End Sub

    ' Letter Templates' Copy From: another facility's template becomes this facility's own, shown
    ' again with its text and merge fields.
    <Fact>
    Public Sub TemplateCopiedFromAnotherFacilityIsThisFacilitysOwn()
        Dim other As Guid = Guid.NewGuid()
        Dim gen As LetterGenerator = NewGenerator()
        gen.LoadLetterTemplateMetaData()
        Dim marked As String = "{\rtf1\ansi Copied for \'abParent_Name\'bb.\par }"
        Dim template As Guid = gen.SaveRTFLetterTemplate(CustomLetter1PC, English, MainFacility, System.Text.Encoding.Default.GetBytes(marked), "admin", Guid.Empty)
        Try
            ' The copy goes to a random facility id. It is read back there, checked, and deleted
            ' inside the Try, while the source template is deleted in the Finally block.
            Assert.True(gen.CopyLetterTemplateForFacility(Guid.Empty, template, other))
            Dim copied As DataRow = gen.GetLetterTemplate(CustomLetter1PC, English, other).Tables(0).Rows.Cast(Of DataRow).Single()
            Dim text As String = System.Text.Encoding.Default.GetString(CType(copied("letter_template_file"), Byte()))
            Assert.Equal(marked, gen.InsertMergeFields(text, CType(copied("id"), Guid)))
            Assert.True(gen.DeleteCustomLetterTemplate(CType(copied("id"), Guid)))
        Finally
            Assert.True(gen.DeleteCustomLetterTemplate(template))
        End Try
    End Sub

    ' Copy From at the facility a template came from lists the copy by its facility, language and
    ' time: the copy gets a change time of its own.
    <Fact>
    Public Sub CopiedTemplateIsListedByFacilityLanguageAndTime()
        Dim other As Guid = Guid.NewGuid()
        Dim gen As LetterGenerator = NewGenerator()
        gen.LoadLetterTemplateMetaData()
        ' This time the source belongs to the random facility and the copy goes to MainFacility,
        ' which then holds the only template for the letter and language.
        Dim template As Guid = gen.SaveRTFLetterTemplate(CustomLetter1PC, English, other, System.Text.Encoding.Default.GetBytes("{\rtf1\ansi Copied.\par }"), "admin", Guid.Empty)
        Try
            Assert.True(gen.CopyLetterTemplateForFacility(Guid.Empty, template, MainFacility))
            Dim copy As Guid = CType(gen.GetLetterTemplate(CustomLetter1PC, English, MainFacility).Tables(0).Rows.Cast(Of DataRow).Single()("id"), Guid)
            Try
                ' GetOtherFacilityTemplates, asked for the source's facility, lists templates of
                ' the letter held elsewhere; the copy's row is picked by its id from
                ' "Other_Templates".
                Dim listed As DataRow = gen.GetOtherFacilityTemplates(other, CustomLetter1PC).Tables("Other_Templates").Select("id = '" & copy.ToString() & "'").Single()
                ' The label is the facility's name, the language, two spaces and "(", followed by
                ' the copy's own change time.
                Assert.StartsWith("Main Facility English  (", listed("Other_Letter_Template").ToString())
            Finally
                Assert.True(gen.DeleteCustomLetterTemplate(copy))
            End Try
        Finally
            Assert.True(gen.DeleteCustomLetterTemplate(template))
        End Try
    End Sub

    ' Letter Templates' editor on Mono writes the merge field marks as \'AB and \'BB; the saved
    ' template keeps its merge field.
    <Fact>
    Public Sub TemplateWithUppercaseMarkersKeepsItsMergeFields()
        Dim gen As LetterGenerator = NewGenerator()
        gen.LoadLetterTemplateMetaData()
        ' Upper-case escapes are saved here, while InsertMergeFields returns them lower-case, so
        ' the merge field marks are matched whatever their case.
        Dim template As Guid = gen.SaveRTFLetterTemplate(CustomLetter1PC, English, MainFacility, System.Text.Encoding.Default.GetBytes("{\rtf1\ansi Dear \'ABParent_Name\'BB,\par }"), "admin", Guid.Empty)
        Try
            Dim stored As DataRow = gen.GetLetterTemplate(CustomLetter1PC, English, MainFacility).Tables(0).Rows.Cast(Of DataRow).Single()
            Dim text As String = System.Text.Encoding.Default.GetString(CType(stored("letter_template_file"), Byte()))
            Assert.Equal("{\rtf1\ansi Dear \'abParent_Name\'bb,\par }", gen.InsertMergeFields(text, template))
        Finally
            Assert.True(gen.DeleteCustomLetterTemplate(template))
        End Try
    End Sub

    ' Settings -> Letters -> Criteria: a letter a state requests lists the classifications that
    ' bring a baby there; one no state requests has none ("not generated automatically").
    <Fact>
    Public Sub CriteriaOfALetterAreTheClassificationsThatQueueIt()
        Dim gen As LetterGenerator = NewGenerator()
        ' Each row's Classification names one classification that queues the letter under the
        ' protocol.
        Dim criteria As List(Of String) = gen.LetterIsForClassificationsDataTable(InpatientPassPC, Default2Stage).Rows.Cast(Of DataRow).Select(Function(r) r("Classification").ToString()).ToList()
        Assert.Contains("Inpatient Pass + No Outpatient Information", criteria)
        ' A letter that no state requests gives an empty table rather than an error.
        Assert.Empty(gen.LetterIsForClassificationsDataTable(CustomLetter1PC, Default2Stage).Rows)
    End Sub

    ' Letters open only for a facility with a Primary Contact: Contact Info's role list offers it
    ' beside the staff roles.
    <Fact>
    Public Sub FacilityContactRolesOfferPrimaryContact()
        ' Contacts loaded for the facility itself ("F"); its RoleGroup1 table must hold exactly
        ' one Primary Contact row.
        Dim contacts As New Contacts(ConnectionString, MainFacility, "F", "F")
        contacts.LoadData(MainFacility)
        Assert.Single(contacts.GetDataSet().Tables("RoleGroup1").Select("contact_role_type = '" & PrimaryContact.ToString() & "'"))
    End Sub
End Class
