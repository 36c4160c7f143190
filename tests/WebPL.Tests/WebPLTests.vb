Imports System.Web.UI.WebControls
Imports HiTrack_4
Imports HiTrack_4.Controls
Imports HiTrack_4_Reports
Imports HiTrack_4_Reports.Reports

' The rules the web controls' jobs rest on: finding a baby in the list, telling why a sign-in failed,
' reading a report condition line, filtering a report by ticked items, and choosing the columns of
' a user defined report. None needs a browser or the database.
Public Class WebPLTests

    ' The baby list's name search keeps the babies whose name contains the text; quotes and the
    ' filter's wildcard characters in the text are taken literally.
    <Fact>
    Public Sub BabyListNameFilter_MatchesTextLiterally()
        Dim babies As New DataTable
        babies.Columns.Add("FullName", GetType(String))
        For Each name As String In New String() {"O'Brien, Baby", "Obrien, Girl", "Smith 100%", "Smith 1000"}
            babies.Rows.Add(name)
        Next
        Dim view As New DataView(babies)

        view.RowFilter = HiTrack_4.Controls.babyList.NameFilter("O'Br")
        Assert.Equal(1, view.Count)
        Assert.Equal("O'Brien, Baby", view(0)("FullName"))

        view.RowFilter = HiTrack_4.Controls.babyList.NameFilter("100%")
        Assert.Equal(1, view.Count)
        Assert.Equal("Smith 100%", view(0)("FullName"))

        Assert.Equal(String.Empty, HiTrack_4.Controls.babyList.NameFilter("  "))
    End Sub

    ' A failed sign-in says whether the database could not be reached, the account is disabled or
    ' expired, or the credentials are wrong.
    <Fact>
    Public Sub LoginFailureText_TellsWhy()
        Dim states = HiTrack_4.BusinessLayer.Login.LoginStates.Bad_Username_Or_Password
        Assert.StartsWith("HI*TRACK was unable to connect", HiTrack_4.Controls.Login.FailureText(False, states, "timeout"))
        Assert.Equal("The Username and Password are not associated with an active user.", HiTrack_4.Controls.Login.FailureText(True, states, ""))
        Assert.StartsWith("Your account has expired", HiTrack_4.Controls.Login.FailureText(True, HiTrack_4.BusinessLayer.Login.LoginStates.Account_Expired, ""))
        Assert.StartsWith("Your account is disabled", HiTrack_4.Controls.Login.FailureText(True, HiTrack_4.BusinessLayer.Login.LoginStates.Account_Disabled, ""))
    End Sub

    ' A condition line becomes a filter element only when its values fit the field: a number range
    ' gives the range's SQL, a range with a missing bound or a date that is not a date gives none,
    ' and a blank test needs no value.
    <Fact>
    Public Sub ReportElement_ReadsCompleteLinesOnly()
        Dim weight As New FilterElement("Birth Weight", "vwBabyFullForFacility.birth_weight", FilterType.NumericFilter)
        Dim range As FilterElement = ReportElement.ReadElement(weight, "Between", "Between", "", "", "1000", "2500")
        Assert.Equal("vwBabyFullForFacility.birth_weight >= 1000 AND vwBabyFullForFacility.birth_weight <= 2500", range.SQL(Nothing))
        Assert.Null(ReportElement.ReadElement(weight, "Between", "Between", "", "", "1000", ""))

        Dim born As New FilterElement("Birth Date", "vwBabyFullForFacility.birth_datetime", FilterType.DateFilter)
        Assert.Null(ReportElement.ReadElement(born, "Between", "Between", "", "", "yesterday", "1/1/2020"))
        Dim blank As FilterElement = ReportElement.ReadElement(born, "Is Blank", "Is Null", "", "", "", "")
        Assert.Equal("vwBabyFullForFacility.birth_datetime is null", blank.SQL(Nothing))
    End Sub

    ' Advanced conditions pop-up: choosing a field with no choice list (In Baby Basket) gives its line,
    ' Yes by default.
    <Fact>
    Public Sub ReportElement_FieldWithNoChoicesGivesItsLine()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim report As New InpatientScreeningReport(TestDb.ConnectionString)
        report.SetUpCriteria(New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), Guid.Empty)
        host.Session("Report") = report
        Dim line As New ShownReportElement(host), chosen As FilterElement = Nothing
        AddHandler line.ElementChanged, Sub(fe As FilterElement) chosen = fe
        line.Choose("In Baby Basket")
        Assert.Equal("Is Not Null", chosen.OperatorValue)
    End Sub

    ' Edit on a listed condition: the pop-up's line shows the condition's field, operator and choice.
    <Fact>
    Public Sub ReportElement_ShowsTheEditedLine()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim report As New InpatientScreeningReport(TestDb.ConnectionString)
        report.SetUpCriteria(New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), Guid.Empty)
        host.Session("Report") = report
        Dim shown As FilterElement = New ShownReportElement(host, ReportElement.ReadElement(ReportFilterElement.Gender_element(), "Equals", "=", "Female", "F", "", "")).Element
        Assert.Equal("Gender", shown.Name)
        Assert.Equal("=", shown.OperatorValue)
        Assert.Equal("Female", shown.Value1)
    End Sub

    ' A new user's password and a merge source's folder are stored as typed.
    <Fact>
    Public Sub Strip_KeepsPasswordsAndPaths()
        Assert.Equal("Pass#word!9/x", HiTrack_4.Common.Strip("Pass#word!9/x", Nothing))
        Assert.Equal("/tmp/HiTrack4/Screening/", HiTrack_4.Common.Strip("/tmp/HiTrack4/Screening/", Nothing))
    End Sub

    ' A summary by facility shows its figures, not the facility list, each row named by its table.
    <Fact>
    Public Sub MainTable_OfASummaryByFacilityHoldsItsFigures()
        Dim ds As New DataSet
        ds.Tables.Add("g_or_f").Columns.Add("total_babies", GetType(Integer))
        For Each name As String In New String() {"InpResults", "OutpResults"}
            ds.Tables.Add(name).Columns.Add("Passed", GetType(Integer))
            ds.Tables(name).Rows.Add(1)
        Next
        Dim figures As DataTable = ReportLauncherBase.MainTable(ds)
        Assert.Equal(2, figures.Rows.Count)
        Assert.False(figures.Columns.Contains("total_babies"))
        Assert.Equal("Figures", figures.Columns(0).ColumnName)
        Assert.Equal("OutpResults", figures.Rows(1)("Figures"))
    End Sub

    ' A report's list filter adds nothing when every item (or none) is ticked, else keeps the
    ' ticked values.
    <Fact>
    Public Sub CheckedInClause_FiltersOnlyOnAPartialChoice()
        Dim a As Guid = Guid.NewGuid, b As Guid = Guid.NewGuid
        Dim statuses As New CheckBoxList
        statuses.Items.Add(New ListItem("Passed", a.ToString))
        statuses.Items.Add(New ListItem("Referred", b.ToString))
        Assert.Equal(String.Empty, ReportLauncherBase.CheckedInClause(statuses, "classf_code"))
        statuses.Items(1).Selected = True
        Assert.Equal("classf_code in ('" & b.ToString & "')", ReportLauncherBase.CheckedInClause(statuses, "classf_code"))
        statuses.Items(0).Selected = True
        Assert.Equal(String.Empty, ReportLauncherBase.CheckedInClause(statuses, "classf_code"))
    End Sub

    ' Generate Report with two advanced conditions listed: the report keeps the babies meeting
    ' either, the basket condition read for the signed-in user.
    <Fact>
    Public Sub ExtraConditions_OrTheListedConditions()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim user As Guid = Guid.NewGuid
        CType(host.Session("sessionContext"), SessionContext).User.Id = user
        Dim grid As New ShownConditionGrid(host)
        Dim female As New FilterCondition, basket As New FilterCondition
        female.arrFilterElements.Add(ReportElement.ReadElement(ReportFilterElement.Gender_element(), "Equals", "=", "Female", "F", "", ""))
        basket.arrFilterElements.Add(ReportElement.ReadElement(ReportFilterElement.baby_basket_element(), "Yes", "Is Not Null", "", "", "", ""))
        CType(host.Session("AdvRptConditions"), Collection).Add(female)
        CType(host.Session("AdvRptConditions"), Collection).Add(basket)
        Assert.Equal("((dbo.vwBabyFullForFacility.gender = 'F') OR (vwBabyFullForFacility.id in (select baby_id from baby_basket where baby_basket.ht_user_id = '" &
            user.ToString & "')))", grid.ExtraConditionWhereClause)
    End Sub

    ' A user defined report takes at most eight columns; a column with several values per baby is
    ' marked with the rule that picks one.
    <Fact>
    Public Sub UserDefinedReportColumns_MarkRuleAndStopAtEight()
        Dim available As New DataTable
        available.Columns.Add("id", GetType(String))
        available.Columns.Add("description", GetType(String))
        available.Columns.Add("requires_selection_rule", GetType(String))
        available.Rows.Add("test_date", "Test Date", "*")
        For i As Integer = 1 To 9
            available.Rows.Add("c" & i, "Column " & i, DBNull.Value)
        Next
        Dim selected As DataTable = available.Clone
        selected.Columns.Remove("requires_selection_rule")

        Assert.True(UserDefinedReportColumnDefinitions.AddColumn(available, selected, "test_date", "ASC"))
        Assert.Equal("Test Date (First)", selected.Rows(0)("description"))
        For i As Integer = 1 To 7
            Assert.True(UserDefinedReportColumnDefinitions.AddColumn(available, selected, "c" & i, "DESC"))
        Next
        Assert.Equal("Column 1", selected.Rows(1)("description"))
        Assert.False(UserDefinedReportColumnDefinitions.AddColumn(available, selected, "c8", "DESC"))
        Assert.Equal(8, selected.Rows.Count)
    End Sub

    ' Save on a user defined report keeps each listed advanced condition as text that gives the
    ' condition back.
    <Fact>
    Public Sub UserDefinedReport_SavesItsConditions()
        SignedInPage()
        Dim female As New FilterCondition
        female.arrFilterElements.Add(ReportElement.ReadElement(ReportFilterElement.Gender_element(), "Equals", "=", "Female", "F", "", ""))
        Dim conditions As New Collection
        conditions.Add(female)

        Dim saved As DataTable = CType(GetType(ReportLauncherUserDefinedReport).GetMethod("ConvertWebConditionsToWin", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(New ReportLauncherUserDefinedReport, {conditions}), DataTable)

        Assert.Equal("(dbo.vwBabyFullForFacility.gender = 'F')", FilterCondition.Deserialize(saved.Rows(0)("Condition").ToString).SQL(Nothing))
    End Sub

    ' Generate on a user defined report with one sort column chosen and the second and third left
    ' blank: the report is not refused for a column named twice.
    <Fact>
    Public Sub UserDefinedReport_GeneratesWithOneSortColumn()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim columns As New DataTable
        columns.Columns.Add("id", GetType(String))
        columns.Columns.Add("description", GetType(String))
        columns.Rows.Add("1", "Last Name")
        columns.Rows.Add("2", "First Name")
        Dim sorting As New ShownSorting
        sorting.BindDDLs(columns)
        sorting.Sort1Value = "2"
        Record.Exception(Sub() Call New GeneratedUserDefinedReport(host, sorting).Generate())
        Assert.DoesNotContain("more than once", host.Response.Output.ToString)
    End Sub

    ' Change Password with a new password that differs from its confirmation by a trailing space:
    ' refused, so no password the user did not confirm is saved.
    <Fact>
    Public Sub ChangePassword_RefusesAConfirmationDifferingBySpaces()
        Dim host As System.Web.UI.Page = SignedInPage()
        Assert.False(New TypedPasswords(host, "abc1234 ", "abc1234").Valid)
        Assert.Contains("New and confirm passwords are different.", host.Response.Output.ToString)
    End Sub

    ' User Defined Report and Hearing Loss as first shown: the advanced conditions' Physician field
    ' offers the facility's physicians.
    <Fact>
    Public Sub UserDefinedAndHearingLoss_PhysicianOffersTheFacilitysPhysicians()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        sc.User.Id = New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
        sc.User.AccessRights.Add(New AccessRight(Guid.Empty, "Reports"))
        sc.Facility.FacilityDoctors = New DataSet
        Dim udr As New ShownUserDefinedReport
        Assert.Same(sc.Facility.FacilityDoctors, CType(host.Session("Report"), IReport)(6).Choices)
        Dim hearing As New ShownHearingLoss(host)
        Assert.Same(sc.Facility.FacilityDoctors, CType(host.Session("Report"), IReport)(6).Choices)
    End Sub

    ' The contact pop-up's postback gets the Contacts object its first load filled: the same
    ' arguments give the session's object again, other arguments another one.
    <Fact>
    Public Sub ContactsObject_IsKeptPerArguments()
        Dim context As New System.Web.HttpContext(New System.Web.HttpRequest("", "http://localhost/", ""), New System.Web.HttpResponse(New IO.StringWriter))
        System.Web.SessionState.SessionStateUtility.AddHttpSessionStateToContext(context, New System.Web.SessionState.HttpSessionStateContainer("s",
            New System.Web.SessionState.SessionStateItemCollection, New System.Web.HttpStaticObjectsCollection, 20, True,
            System.Web.HttpCookieMode.UseCookies, System.Web.SessionState.SessionStateMode.InProc, False))
        Dim party As Guid = Guid.NewGuid
        Dim first As Object = Common.GetBLObject("Contacts", context.Session, 1, party, "B", "A")
        Assert.Same(first, Common.GetBLObject("Contacts", context.Session, 1, party, "B", "A"))
        Assert.NotSame(first, Common.GetBLObject("Contacts", context.Session, 1, Guid.NewGuid, "B", "A"))
    End Sub

    ' Import and Merge's import call waits as long as its merge call: the importer proxy takes the
    ' merge timeout of the site's settings (the test folder's Web.config, as 007's), not the default 100 s.
    <Fact>
    Public Sub ImporterProxy_TakesTheMergeTimeout()
        Dim importer As WSImporter = Common.GetBLObject("WSImporter", SignedInPage().Session)
        Assert.Equal(1800000, importer.Timeout)
    End Sub

    ' Every entry of the report list opens its launcher: none goes to the user defined report
    ' launcher with an id that is not a saved report's (Guid).
    <Fact>
    Public Sub ReportList_EveryEntryOpensItsLauncher()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim list As New ShownReportList(host)
        For Each table As DataTable In CType(host.Session("dsReportCompleteList"), DataSet).Tables
            For Each entry As DataRow In table.Rows
                Dim target As String = list.Open(entry("ReportID").ToString)
                Dim id As Guid
                If target.Contains("ReportLauncherUserDefinedReport.aspx") Then Assert.True(Guid.TryParse(target.Split("="c)(1), id), entry("Report_Title").ToString & " opens " & target)
            Next
        Next
    End Sub

    ' Setup shows the chosen pick list before the list's own Load: Edit then opens the entry
    ' selected in it, by the grid's key of each entry.
    <Fact>
    Public Sub PickList_ShownBeforeItsLoad_KeysEachEntry()
        Dim list As New ShownPickList(SignedInPage())
        list.InitializeDataSource("Race", "Race")
        Assert.NotEqual(0, list.Grid.Items.Count)
        Assert.Equal(list.Grid.Items.Count, list.Grid.DataKeys.Count)
        Assert.IsType(Of Guid)(list.Grid.DataKeys(0))
    End Sub

    ' Facility Assignment: a person's only facility unticked and another ticked, Save: the person
    ' is known to the other facility alone.
    <Fact>
    Public Sub FacilityAssignment_MovesAPersonToTheTickedFacility()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim main As New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), person As Guid = Guid.NewGuid
        Dim other As Guid = New BusinessLayer.Facility(TestDb.ConnectionString, "admin", 60).AddFacility(BusinessLayer.Common.Hash("party_name", "F " & person.ToString("N"),
            "facility_type", New Guid("FFF0BBBB-FA1C-4398-9230-045D3CE59601"), "visibility", 1S, "alt_id", DBNull.Value, "aggregate_site_id", DBNull.Value, "change_user_id", "admin"))
        Dim people As New BusinessLayer.MedicalPersons(TestDb.ConnectionString, 60)
        people.AddPersonKnownToFacility(person, main, Guid.Empty, "admin")
        Dim assignment As New ShownFacilityAssignment(host)
        assignment.LoadFacilityAssignmentForParty(person)
        assignment.SetFacilityAssignment(main, False)
        assignment.SetFacilityAssignment(other, True)
        assignment.SaveFacilityAssignmentForParty(person, False, main)
        Dim known As DataTable = people.KnownToFacilities(person)
        Assert.Equal(1, known.Rows.Count)
        Assert.Equal(other, CType(known.Rows(0)("facility_id"), Guid))
    End Sub

    ' Medical People, Add Organization: the new organization is saved, and shown (visibility 1).
    <Fact>
    Public Sub PartyInformation_SavesANewOrganizationShown()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim id As Guid = Guid.Empty
        Assert.True(New ShownPartyInformation(host, "Org " & Guid.NewGuid.ToString("N")).Save(id))
        Dim party As DataTable = New BusinessLayer.PartyInfo(TestDb.ConnectionString, "admin", 60).GetPartyInfo(BusinessLayer.Common.Hash("id", id)).Tables("procPartySelect")
        Assert.Equal(1, CInt(party.Rows(0)("visibility")))
    End Sub

    ' Medical People, Physician: Save of a second organization with no ID at the facility of a first
    ' one with no ID finds no duplicate ID.
    <Fact>
    Public Sub PartyInformation_SecondOrganizationWithNoIdIsNoDuplicate()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim physician As New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641"), first As Guid = Guid.Empty, info As String = String.Empty
        Assert.True((New ShownPartyInformation(host, "Org " & Guid.NewGuid.ToString("N")) With {.SystemUseType = physician}).Save(first))
        Dim assignment As New ShownFacilityAssignment(host)
        assignment.SetFacilityAssignment(New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), True)
        Dim second As Object() = New ShownPartyInformation(host, "Org " & Guid.NewGuid.ToString("N")).GetPartyFields
        Assert.False(assignment.DuplicateAltIDExistsAtSelectedFacilities(Guid.Empty, physician, Common.CreateHashTableFromNameValueObjArray(second), info), info)
    End Sub

    ' Facility Groups: a new group saved after another new one is saved and shown selected.
    <Fact>
    Public Sub FacilityGroup_SecondNewGroupIsSavedAndShown()
        Dim groups As New ShownFacilityGroup(SignedInPage())
        For Each name As String In New String() {"Group " & Guid.NewGuid.ToString("N"), "Group " & Guid.NewGuid.ToString("N")}
            groups.SaveNew(name)
            Assert.False(groups.blnSaveErr, name)
            Assert.Equal(name, groups.GetSelectedGroupName)
        Next
    End Sub

    ' Diagnostics, Tympanometry: Edit on a listed test opens its pop-up with the test's facility chosen.
    <Fact>
    Public Sub TympanometryEdit_OpensWithTheTestsFacility()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim main As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
        Dim tests As DataTable = New BusinessLayer.DataAccess.DsEventTestFreq().procTestListForBaby.Clone
        Dim test As DataRow = tests.NewRow
        test("facility_id") = main : test("facility_name") = "Main Facility" : test("test_date") = Today : test("ear") = "R"
        Assert.Equal(main.ToString, New ShownTymDetail(host, test).Facility.ToString, True)
    End Sub

    ' Baby Transfer: Transfer answers with the page that tells the baby was transferred (it then
    ' goes on to the baby list), not with a redirect that drops the message.
    <Fact>
    Public Sub BabyTransfer_TellsTheBabyWasTransferred()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        Dim other As Guid = New BusinessLayer.Facility(TestDb.ConnectionString, "admin", 60).AddFacility(BusinessLayer.Common.Hash("party_name", "T " & Guid.NewGuid.ToString("N"),
            "facility_type", New Guid("FFF0BBBB-FA1C-4398-9230-045D3CE59601"), "visibility", 1S, "alt_id", DBNull.Value, "aggregate_site_id", DBNull.Value, "change_user_id", "admin"))
        ' The other facility uses a protocol, which the baby is moved onto.
        Dim twoStage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
        Scalar("insert into Protocol_Used_By_Facility (facility_id, protocol_id) values (@p0, @p1)", other, twoStage)
        Dim bd As New BusinessLayer.babyDetail(TestDb.ConnectionString, "admin", 60)
        Dim baby As Guid = bd.GetNextGuid(), fresh As String = Guid.NewGuid.ToString("N")
        bd.BabyDetailInsert(baby, "Doe" & fresh.Substring(0, 10), "Jane", "", "T" & fresh.Substring(10, 10), New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"),
                            sc.Facility.Id, Guid.Empty, -1, "", "N"c, "N"c, 38, "", 3200, "N"c, -1, sc.Facility.Id, New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            twoStage, New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), New Guid("AD105D1A-B10F-ACE0-0000-000000000001"), DateTime.Now)
        sc.User.Id = New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
        sc.FacilityList.Columns.Add("id", GetType(Guid)) : sc.FacilityList.Columns.Add("party_name")
        sc.FacilityList.Rows.Add(other, "Other Facility")
        sc.Baby = New BabyContext With {.Name = "Doe, Jane", .Id = baby, .ResponsibleFacility = sc.Facility}
        Dim transfer As New ShownBabyTransfer(host)
        transfer.Transfer()
        Assert.Equal(200, host.Response.StatusCode)
        Assert.Contains("Doe, Jane has been transferred to Other Facility.", host.Response.Output.ToString)
    End Sub

    ' Setup → Users → New User: a second user saved after a first is a user of its own, with its
    ' own person.
    <Fact>
    Public Sub NewUser_SecondUserSavedIsAUserOfItsOwn()
        Dim form As New ShownNewUser(SignedInPage(True)), n As String = Guid.NewGuid.ToString("N").Substring(0, 10)
        form.Save("a" & n, "A" & n)
        form.Save("b" & n, "B" & n)
        Assert.Equal(2, CInt(Scalar("select count(*) from HT_User u join Person p on p.id = u.id where (u.username = @p0 and p.last_name = @p1) or (u.username = @p2 and p.last_name = @p3)",
            "a" & n, "A" & n, "b" & n, "B" & n)))
    End Sub

    ' New User with a user name already used leaves no person; the same entry with a free name
    ' then saves its person once.
    <Fact>
    Public Sub NewUser_RefusedNameLeavesNoPerson()
        Dim form As New ShownNewUser(SignedInPage(True)), n As String = Guid.NewGuid.ToString("N").Substring(0, 10)
        form.Save("admin", "R" & n)
        Assert.Equal(0, CInt(Scalar("select count(*) from Person where last_name = @p0", "R" & n)))
        form.Save("r" & n, "R" & n)
        Assert.Equal(1, CInt(Scalar("select count(*) from Person where last_name = @p0", "R" & n)))
    End Sub

    ' Letters → Pending Letters: All Never Print ticks Never Print on every row and Reset puts
    ' them back to Hold, the choices Process Pending Letters reads.
    <Fact>
    Public Sub PendingLetters_AllNeverPrintAndResetTickTheirChoice()
        Dim queue As New ShownPrintQueue
        queue.Click("All Never Print")
        Assert.Equal({"N", "N"}, queue.Choices)
        queue.Click("Reset")
        Assert.Equal({"H", "H"}, queue.Choices)
    End Sub

    ' Setup as a user without Administration: Users, shown first, is refused, and My Password is
    ' shown instead.
    <Fact>
    Public Sub Setup_RefusesUsersWithoutAdministration()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim setup As New ShownSetup(host)
        Assert.Equal("Setup - My Password", setup.PageTitle)
        Assert.Contains("You do not have access to Users.", host.Response.Output.ToString)
    End Sub

    ' Details → Contacts as a user with neither Add New Records nor Edit Existing Records: no Add
    ' Contact, and the contacts' names open nothing.
    <Fact>
    Public Sub ContactList_OffersNoChangeWithoutTheRights()
        Dim host As System.Web.UI.Page = SignedInPage()
        CType(host.Session("sessionContext"), SessionContext).Baby = New BabyContext With {.Id = Guid.NewGuid, .isSet = True}
        Dim list As New ShownContactList(host)
        Assert.False(list.AddContact.Visible)
        Assert.False(list.Contacts.Enabled)
    End Sub

    ' Merge → Review of a waiting batch, its Test view: the Merge Data grid names a test's result and
    ' type as the code tables hold them.
    <Fact>
    Public Sub ManualMerge_ReviewNamesATestsResultAndType()
        Dim loader As New BusinessLayer.Merger(TestDb.ConnectionString & ";Persist Security Info=True", TestDb.ConnectionString.Replace("HiTrack_4", "HT4Merge") & ";Persist Security Info=True",
                                               New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), Guid.Empty, IO.Path.GetTempPath() & "review.log", 50, "deploader")
        Dim msg As String = ""
        Assert.True(loader.InitDBObjects(msg), msg)
        Assert.True(loader.LoadCodeTableValues(True, True))
        Dim tests As New DataSet, preview As New DataSet
        tests.Tables.Add("Test").Columns.AddRange({New DataColumn("ID"), New DataColumn("ear"), New DataColumn("result"), New DataColumn("test_type"), New DataColumn("test_date")})
        tests.Tables(0).Rows.Add(Guid.NewGuid().ToString, "L", "FAD0BBBB-FA1C-4398-9230-045D3CE59601", "DAF0BBBB-FA1C-4398-9230-045D3CE59601", "10/02/2026")
        preview.Tables.Add("OP").Columns.AddRange({New DataColumn("pk"), New DataColumn("preview_data")})
        Dim review As New ManualMerge, views As DataSet = loader.GetMergeViewsDataSet()
        Dim setField = Sub(name As String, value As Object) GetType(ManualMerge).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(review, value)
        setField("mDependancyLoader", loader) : setField("mdsViews", views) : setField("mdsMerge", tests) : setField("mdsObjectPreview", preview)
        setField("mdrwMergeView", views.Tables("Merge_View").Select("ID = 8")(0))
        GetType(ManualMerge).GetMethod("FillObjectPreviewDataSet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(review, Nothing)
        Assert.Equal("L, Pass, TEOAE, 10/02/2026", preview.Tables("OP").Rows(0)("preview_data"))
    End Sub

    ' EI Services, Edit on an entry whose service is no longer shown (Pick Lists, "Showed" unticked):
    ' the service list shows that service chosen, so Save keeps it.
    <Fact>
    Public Sub EIServicesEdit_ShowsAnUnshownService()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim codes As New BusinessLayer.CodeTable(TestDb.ConnectionString, "admin", 60)
        Dim code As Guid = Guid.NewGuid
        codes.codeTableInsert(code, "", "Unshown " & code.ToString("N").Substring(0, 8), New Date(1900, 1, 1), 0, "Service_Type")
        Try
            Assert.Equal(code.ToString, New ShownEIServicesEdit(host, code).Service, True)
        Finally
            codes.codeTableDelete(code, "Service_Type")
        End Try
    End Sub

    ' A baby's Details and New User: the contact's required boxes take Setup → Facility Settings →
    ' Required Field Color, as the baby's own boxes do.
    <Fact>
    Public Sub ContactRequiredBoxes_TakeTheRequiredFieldColor()
        Dim host As System.Web.UI.Page = SignedInPage(True)
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        Dim person As New ShownPerson(host)
        person.MarkRequired(True)
        Assert.Equal(BusinessLayer.Common.DecodeColorFromParameterValue(sc.Facility.Settings.RequestSettingValue("Required_Field_Color",
            sc.Site.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, False)).ToArgb, person.LastNameColor)
    End Sub

    ' EI Services → Edit, for a user without Edit Existing Records: refused as Delete is, with no
    ' entry handed to the pop-up.
    <Fact>
    Public Sub EIServicesEdit_RefusedWithoutEditRight()
        Dim host As System.Web.UI.Page = SignedInPage(postBack:=True)
        Call New ShownEIServices(host).Edit()
        Assert.Null(host.Session("EIServicesEditRow"))
    End Sub

    ' The baby's Letters tab, for a user without Add New Records: as in the print queue, no Print,
    ' Never Print or Request.
    <Fact>
    Public Sub BabyLetters_NoActionsWithoutAddRight()
        Dim letters As New ShownBabyLetters(SignedInPage(postBack:=True))
        Assert.False(letters.Acts)
    End Sub

    ' Tracking Status, for a user without Edit Existing Records: Change Status is disabled, as the
    ' State History's actions are.
    <Fact>
    Public Sub TrackingStatus_NoChangeWithoutEditRight()
        Assert.False(New ShownTrackingStatus(SignedInPage(postBack:=True)).CanChange)
    End Sub

    ' Audiograms, as a user without add or edit rights: the chart of a baby without one is drawn
    ' disabled, so a click on it opens no editor.
    <Fact>
    Public Sub Audiograms_ChartWithoutRightsIsDrawnDisabled()
        Dim host As System.Web.UI.Page = SignedInPage()
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        sc.User.Id = Guid.NewGuid : sc.Baby = New BabyContext With {.Id = Guid.NewGuid}
        Assert.Contains("disabled=""disabled""", New ShownAudiogram(host).Chart)
    End Sub

    ' Add a baby: the greyed notes link opens no notes (those of the baby shown before).
    <Fact>
    Public Sub AddABaby_NotesLinkOpensNothing()
        Dim detail As New ShownBabyDetail(SignedInPage(query:="babyMode=new"))
        Assert.DoesNotContain("onclick", detail.NotesLink.ToLower)
    End Sub

    ' Amplification → Add with the left ear filled in and the right one without its Type: nothing is
    ' saved until the Type is chosen, then Add again saves each ear once.
    <Fact>
    Public Sub AddAmplification_EarWithoutTypeSavesNeitherEar()
        Dim host As System.Web.UI.Page = SignedInPage(postBack:=True)
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        sc.Baby = New BabyContext With {.Id = Guid.NewGuid, .DOB = New Date(2026, 1, 5)}
        Dim amp As New ShownAddAmplification(host)
        Try
            amp.Fill(True, "LeftCo") : amp.Fill(False, "RightCo", chooseType:=False)
            amp.Add()
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM amplification WHERE baby_id = @p0", sc.Baby.Id)))
            amp.Fill(False, "RightCo")
            amp.Add()
            Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM amplification WHERE baby_id = @p0", sc.Baby.Id)))
        Finally
            Scalar("DELETE FROM amplification WHERE baby_id = @p0", sc.Baby.Id)
        End Try
    End Sub

    ' A lockable list the page made read-only stays read-only when the page then chooses one of its
    ' values.
    <Fact>
    Public Sub LockableList_DisabledStaysDisabledWhenAValueIsChosen()
        Dim list As New ShownLockableDDL With {.Page = SignedInPage()}
        Dim facilities As New DataTable
        facilities.Columns.Add("id") : facilities.Columns.Add("party_name")
        facilities.Rows.Add("F1", "First") : facilities.Rows.Add("F2", "Second")
        list.SetParameters(facilities, "party_name", "id")
        list.Enabled = False
        list.SelectedValue = "F2"
        Assert.Equal("F2", list.SelectedValue)
        Assert.False(list.Enabled)
    End Sub

    ' Setup → Pick Lists: the entry's pop-up opened in delete mode, Delete pressed: the entry is
    ' deleted, not saved again unchanged.
    <Fact>
    Public Sub PickListDetail_DeleteModeDeletesTheEntry()
        Dim code As Guid = Guid.NewGuid
        Call New BusinessLayer.CodeTable(TestDb.ConnectionString, "admin", 60).codeTableInsert(code, "", "Gone " & code.ToString("N").Substring(0, 8), New Date(1900, 1, 1), 1, "Service_Type")
        Try
            Call New ShownPickListDetail(SignedInPage(query:="mode=delete&id=" & code.ToString & "&clientid=c"), "Service_Type").Press()
            Assert.Equal(0, CInt(Scalar("select count(*) from service_type where code = @p0", code)))
        Finally
            Scalar("delete from service_type where code = @p0", code)
        End Try
    End Sub

    ' Transitions → Edit on a history entry, Save Note when the entry is no longer loaded (the edit's
    ' session key gone): the editor stays open with the note and says it was not saved.
    <Fact>
    Public Sub TransitionsSaveNote_NotSavedKeepsTheEditorOpen()
        Dim notes As New ShownTransitions(SignedInPage(postBack:=True))
        notes.SaveNote("Called the family")
        Assert.True(notes.EditorOpen)
        Assert.Equal("The note could not be saved.", notes.Errors)
    End Sub

    ' Screening → both ears entered, Add: the right ear is added and the business layer refuses the
    ' left one (a "None" test with CMV Detected). No right ear is left added, so Add again once the
    ' left ear is corrected adds the pair once, not the right ear twice.
    <Fact>
    Public Sub ScreeningAdd_LeftEarRefusedLeavesNoRightEarAdded()
        Dim host As System.Web.UI.Page = SignedInPage(withSettings:=True)
        Dim sc As SessionContext = CType(host.Session("sessionContext"), SessionContext)
        sc.Baby = New BabyContext With {.Id = Guid.NewGuid, .DOB = Today.AddDays(-5), .ResponsibleFacility = sc.Facility}
        Dim form As New ShownBabyScreenForm(host, "DAF0BBBB-FA1C-4398-9230-045D3CE5969E", "FAD0BBBB-FA1C-4398-9230-045D3CE59617", "FAD0BBBB-FA1C-4398-9230-045D3CE59615")
        form.Add()
        Assert.Contains("Invalid Lab Test Outcome Selection", form.Errors)
        Assert.Equal(0, form.TestsAdded)
    End Sub

    ' Merge → Restart Upload for an ETF equipment's file: the upload is set aside and the files
    ' beside it under its name are deleted, with no error shown.
    <Fact>
    Public Sub MergeRestartUpload_DeletesTheEtfFilesCompanions()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "restart" & Guid.NewGuid.ToString("N")) & "/"
        IO.Directory.CreateDirectory(folder)
        Try
            For Each name As String In New String() {"DATA.ETF", "DATA.ET1", "OTHER.ET1"}
                IO.File.WriteAllText(folder & name, "x")
            Next
            Dim merge As New ShownMergeData(SignedInPage(), folder, "DATA.ETF")
            merge.RestartUpload()
            Assert.Equal("", merge.Message)
            Assert.False(IO.File.Exists(folder & "DATA.ETF"))
            Assert.False(IO.File.Exists(folder & "DATA.ET1"))
            Assert.True(IO.File.Exists(folder & "OTHER.ET1"))
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    ' Merge → a merge of the batch, or of one row, started while another merge of the facility runs:
    ' the page comes back saying so.
    <Fact>
    Public Sub MergeResult_ShowsTheFacilityIsAlreadyMerging()
        Dim merge As New ShownMergeData(SignedInPage(), "", "")
        Dim running As String = "A merge for your facility (started on 12/17/2026 08:00:00) is already in progress.  Please try again later.  "
        Assert.Contains(running, merge.ResultShown(BusinessLayer.Merger.BatchStatus.FacilityAlreadyMerging, running, False))
        Assert.Contains(running, merge.ResultShown(BusinessLayer.Merger.MergeRowStatus.RowSkipped, running, True))
    End Sub

    Private Shared Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New System.Data.SqlClient.SqlConnection(TestDb.ConnectionString), cmd As New System.Data.SqlClient.SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' A page of a request signed in as admin at the Main Facility, with its session; the test
    ' folder as the site's root, so the web settings the pages read can be read. With postBack, a
    ' postback by a signed-in user who holds no rights; query, the request's query string.
    Private Shared Function SignedInPage(Optional ByVal withSettings As Boolean = False, Optional ByVal postBack As Boolean = False, Optional ByVal query As String = "") As System.Web.UI.Page
        Common.ConnectionString = TestDb.ConnectionString
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        AppDomain.CurrentDomain.SetData(".appPath", AppDomain.CurrentDomain.BaseDirectory)
        AppDomain.CurrentDomain.SetData(".:!MonoAspNetHostedApp!:.", "yes") ' the test folder's Web.config is read as the site's
        Dim context As New System.Web.HttpContext(New System.Web.HttpRequest("", "http://localhost/", If(postBack, "__EVENTTARGET=", query)), New System.Web.HttpResponse(New IO.StringWriter))
        System.Web.SessionState.SessionStateUtility.AddHttpSessionStateToContext(context, New System.Web.SessionState.HttpSessionStateContainer("s",
            New System.Web.SessionState.SessionStateItemCollection, New System.Web.HttpStaticObjectsCollection, 20, True,
            System.Web.HttpCookieMode.UseCookies, System.Web.SessionState.SessionStateMode.InProc, False))
        System.Web.HttpContext.Current = context
        Dim sc As New SessionContext
        sc.User.Name = "admin"
        sc.Facility = New BusinessLayer.Context.FacilityContext(New Guid("115A570F-AA48-547A-B5AE-B920032BB189"), "Main Facility")
        If postBack Then sc.User.Id = Guid.NewGuid
        If withSettings Then
            sc.User.Id = New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
            sc.Facility.Settings = New BusinessLayer.Settings(TestDb.ConnectionString, "admin", 60)
            sc.Facility.Settings.LoadData()
        End If
        context.Session("sessionContext") = sc
        Dim host As New System.Web.UI.Page
        host.ProcessRequest(context)
        Return host
    End Function

    ' The Audiograms page's chart as its first request shows it.
    Private Class ShownAudiogram
        Inherits Controls.DisplayAudiogram
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            BtnEdit = New System.Web.UI.HtmlControls.HtmlInputButton : btnDelete = New Button : btnGenerateReport = New Button : btnShowNext = New Button
            btnShowPrevious = New Button : AudiogramImgBtn = New ImageButton : lblRightPta = New Label : lblLeftPta = New Label : lblSoundF = New Label
            lblAudiogramNo = New Label : lblSlash = New Label : lblTotalAudiogram = New Label : lblATitle = New Label : lblAudiologist = New Label
            lblDCreated = New Label : lblStage = New Label : lblDateCreated = New Label
            OnLoad(EventArgs.Empty)
        End Sub
        Public Function Chart() As String
            Return Drawn(AudiogramImgBtn)
        End Function
    End Class

    ' The Amplification pop-up on a postback: both ears' boxes, the Type list holding Hearing Aid.
    Private Class ShownAddAmplification
        Inherits Controls.AddAmplification
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lblBabyName = New Label : btnAdd = New Button
            L_ddlType = TypeList() : L_ddlStyle = New ShownList : L_ddlProcessingType = New ShownList
            R_ddlType = TypeList() : R_ddlStyle = New ShownList : R_ddlProcessingType = New ShownList
            L_txtManufacturer = New TextBox : L_txtModelNumber = New TextBox : L_txtSerialNumber = New TextBox
            R_txtManufacturer = New TextBox : R_txtModelNumber = New TextBox : R_txtSerialNumber = New TextBox
            L_DateFitted = New ShownDateBox : L_DiscontinuedDate = New ShownDateBox : L_WarrantyDate = New ShownDateBox : L_PurchaseDate = New ShownDateBox
            R_DateFitted = New ShownDateBox : R_DiscontinuedDate = New ShownDateBox : R_WarrantyDate = New ShownDateBox : R_PurchaseDate = New ShownDateBox
            L_lckAudiologist = New ShownLockableDDL(New ListItem("", Guid.Empty.ToString)) With {.Page = host}
            R_lckAudiologist = New ShownLockableDDL(New ListItem("", Guid.Empty.ToString)) With {.Page = host}
            OnLoad(EventArgs.Empty)
        End Sub
        Private Shared Function TypeList() As DropDownList
            Dim ddl As New ShownList
            ddl.Items.Add(New ListItem("Hearing Aid", "714C7EE4-9745-51CA-870E-1BD7841B6564"))
            Return ddl
        End Function
        Public Sub Fill(ByVal left As Boolean, ByVal manufacturer As String, Optional ByVal chooseType As Boolean = True)
            If left Then
                L_txtManufacturer.Text = manufacturer : L_ddlType.SelectedIndex = If(chooseType, 1, 0)
            Else
                R_txtManufacturer.Text = manufacturer : R_ddlType.SelectedIndex = If(chooseType, 1, 0)
            End If
        End Sub
        Public Sub Add()
            GetType(Controls.AddAmplification).GetMethod("btnAdd_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, New Object() {btnAdd, EventArgs.Empty})
        End Sub
    End Class

    ' A list as BindingDDL leaves it: the blank item first.
    Private Class ShownList
        Inherits DropDownList
        Public Sub New()
            Items.Add("")
        End Sub
    End Class

    ' Add a baby's details as its first request loads them.
    Private Class ShownBabyDetail
        Inherits Controls.BabyDetail
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lnkNotePreview = New HyperLink : txtPounds = New TextBox : txtOunces = New TextBox : txtWeight = New TextBox : txtICUDays = New TextBox
            txtGestAge = New TextBox : calDeceased = New ShownDateBox : btnSave = New Button
            OnLoad(EventArgs.Empty)
        End Sub
        Public Function NotesLink() As String
            Return Drawn(lnkNotePreview)
        End Function
    End Class

    Private Shared Function Drawn(ByVal control As System.Web.UI.Control) As String
        Dim text As New IO.StringWriter
        control.RenderControl(New System.Web.UI.HtmlTextWriter(text))
        Return text.ToString
    End Function

    ' Facility Assignment as its first request binds it: the facilities and groups listed.
    Private Class ShownFacilityAssignment
        Inherits Controls.FacilityAssignment
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lstFacilities = New CheckBoxList
            OnLoad(EventArgs.Empty)
        End Sub
    End Class

    ' The advanced conditions grid as its first request shows it, its list kept in the session.
    Private Class ShownConditionGrid
        Inherits ReportExtraConditionGrid
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            dgConditions = New DataGrid : btnAdd = New Button : btnEdit = New Button : btnDelete = New Button
            OnLoad(EventArgs.Empty)
        End Sub
    End Class

    ' The sort lists of a user defined report, before any columns are chosen.
    Private Class ShownSorting
        Inherits UserDefinedReportSorting
        Public Sub New()
            ddlSort1 = New DropDownList : ddlSort2 = New DropDownList : ddlSort3 = New DropDownList
            cbxAscending1 = New CheckBox : cbxAscending2 = New CheckBox : cbxAscending3 = New CheckBox
        End Sub
    End Class
    ' The user defined report's page with the given sort lists, its Generate clicked.
    Private Class GeneratedUserDefinedReport
        Inherits ReportLauncherUserDefinedReport
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal sorting As UserDefinedReportSorting)
            reportSort = sorting
            InRequest(Me, host)
        End Sub
        Public Sub Generate()
            GetType(ReportLauncherUserDefinedReport).GetMethod("btnGenerate_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, {Nothing, EventArgs.Empty})
        End Sub
    End Class
    ' Gives a page built by a test the request of host, so its messages are written to host's response.
    Private Shared Sub InRequest(ByVal page As System.Web.UI.Page, ByVal host As System.Web.UI.Page)
        GetType(System.Web.UI.Page).GetField("_response", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(page, host.Response)
    End Sub
    ' The change password pop-up with a new password and its confirmation typed.
    Private Class TypedPasswords
        Inherits PopupChangePassword
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal newPassword As String, ByVal confirmation As String)
            txtNewPwd = New TextBox With {.Text = newPassword} : txtConfirmPwd = New TextBox With {.Text = confirmation}
            InRequest(Me, host)
        End Sub
        Public ReadOnly Property Valid As Boolean
            Get
                Return CBool(GetType(PopupChangePassword).GetMethod("ValidateChangePassword", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, Nothing))
            End Get
        End Property
    End Class
    ' The user defined report's page and the Hearing Loss launcher as their first request sets them up.
    Private Class ShownUserDefinedReport
        Inherits ReportLauncherUserDefinedReport
        Public Sub New()
            txtReportName = New TextBox
            OnLoad(EventArgs.Empty)
        End Sub
    End Class
    Private Class ShownHearingLoss
        Inherits ReportLauncherHearing1
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            sc = CType(Session("sessionContext"), SessionContext)
            GetType(ReportLauncherHearing1).GetMethod("SetupReport", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, Nothing)
        End Sub
    End Class

    ' A condition line of the pop-up as its first request shows it; Choose picks a field as the browser posts it.
    Private Class ShownReportElement
        Inherits ReportElement
        Public Sub New(ByVal host As System.Web.UI.Page, Optional ByVal edited As FilterElement = Nothing)
            Page = host
            ddlElements = New DropDownList : ddlOperators = New DropDownList : pnlChoice = New Panel : ddlChoices = New DropDownList
            pnlValues = New Panel : lblStart = New Label : txtValue1 = New TextBox : lblEnd = New Label : txtValue2 = New TextBox
            Element = edited
            OnLoad(EventArgs.Empty)
        End Sub
        Public Sub Choose(ByVal field As String)
            ddlElements.Items.FindByText(field).Selected = True
            CType(ddlElements, System.Web.UI.IPostBackDataHandler).RaisePostDataChangedEvent()
        End Sub
    End Class

    ' An organization's fields with its name typed, the others empty.
    Private Class ShownPartyInformation
        Inherits Controls.PartyInformation
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal name As String)
            Page = host
            lblError = New Label : txtOrganization = New TextBox With {.Text = name} : txtAltId = New TextBox : txtAddress = New TextBox
            txtCity = New TextBox : txtState = New TextBox : txtZip = New TextBox : txtPhone = New TextBox
        End Sub
    End Class

    ' The report list as its first request shows it; Open Report on an entry gives the page it goes to.
    Private Class ShownReportList
        Inherits Controls.ReportList
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            tabReportCategories = New Menu : mvReportGrids = New MultiView : hidSelectedReportID = New HiddenField
            OnInit(EventArgs.Empty)
        End Sub
        Public Function Open(ByVal id As String) As String
            hidSelectedReportID.Value = id
            btnSelect_Click(Nothing, EventArgs.Empty)
            Return Response.RedirectLocation
        End Function
    End Class

    ' Facility Groups as its first request shows it, with no contact; Cancel and Save as clicked.
    Private Class ShownFacilityGroup
        Inherits FacilityGroup
        Implements System.Web.UI.ITemplate
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            txtBoxGroupName = New System.Web.UI.HtmlControls.HtmlInputText : DropDownList1 = New DropDownList : chkObsoleted = New CheckBox
            cbAssignFacilityRights = New CheckBox : btnSave = New ClickedButton : btnCancel = New ClickedInputButton
            btnDelete = New Button : btnCancelEditName = New Button : btnSaveDescChange = New Button : btnRemoveContact = New Button
            dgUserGrid = New DataGrid : dgUserGrid.Columns.Add(New TemplateColumn With {.ItemTemplate = Me})
            gbFacilityGroup = New ShownGroupBuilder(host) : add_facility_contact = New ShownContact(host)
            OnLoad(EventArgs.Empty)
        End Sub
        Public Sub SaveNew(ByVal name As String)
            CType(btnCancel, ClickedInputButton).Click()
            txtBoxGroupName.Value = name
            CType(btnSave, ClickedButton).Click()
        End Sub
        Public Sub InstantiateIn(ByVal container As System.Web.UI.Control) Implements System.Web.UI.ITemplate.InstantiateIn
            container.Controls.Add(New CheckBox With {.ID = "chkBoxUsers"})
        End Sub
    End Class

    ' Baby Transfer as its first request shows it; Transfer as clicked with the first facility listed.
    Private Class ShownBabyTransfer
        Inherits BabyTransfer
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lblFromFacility = New Label : ddlToFacility = New DropDownList : txtTransferDate = New TextBox : txtReason = New TextBox
            btnTransfer = New ClickedButton : lblMessage = New Label : dgTransfers = New DataGrid
            OnLoad(EventArgs.Empty)
        End Sub
        Public Sub Transfer()
            CType(btnTransfer, ClickedButton).Click()
        End Sub
    End Class

    ' The pending letters grid with two rows, its choice in the seventh column as its markup has it.
    Private Class ShownPrintQueue
        Inherits Controls.PrintQueue
        Implements System.Web.UI.ITemplate
        Public Sub New()
            btnAllNeverPrint = New ClickedButton With {.Text = "All Never Print"} : btnResetPrint = New ClickedButton With {.Text = "Reset"}
            grdPending = New DataGrid With {.AutoGenerateColumns = False}
            For i As Integer = 1 To 6
                grdPending.Columns.Add(New BoundColumn)
            Next
            grdPending.Columns.Add(New TemplateColumn With {.ItemTemplate = Me})
            grdPending.DataSource = New Integer() {1, 2}
            grdPending.DataBind()
        End Sub
        Public Sub InstantiateIn(ByVal container As System.Web.UI.Control) Implements System.Web.UI.ITemplate.InstantiateIn
            container.Controls.Add(New System.Web.UI.LiteralControl)
            container.Controls.Add(New RadioButtonList With {.DataSource = New String() {"P", "H", "N"}})
            container.Controls(1).DataBind()
        End Sub
        Public Sub Click(ByVal text As String)
            CType(If(btnAllNeverPrint.Text = text, btnAllNeverPrint, btnResetPrint), ClickedButton).Click()
        End Sub
        Public Function Choices() As String()
            Dim picked(grdPending.Items.Count - 1) As String
            For i As Integer = 0 To picked.Length - 1
                picked(i) = CType(grdPending.Items(i).Cells(6).Controls(1), RadioButtonList).SelectedValue
            Next
            Return picked
        End Function
    End Class

    ' Setup as its Init makes it; the chosen section's control, which a test can't load, is left out.
    Private Class ShownSetup
        Inherits HiTrackSetup
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            phSection = New PlaceHolder
            Record.Exception(Sub() OnInit(EventArgs.Empty))
        End Sub
    End Class

    ' The contact list as its page is shown.
    Private Class ShownContactList
        Inherits Controls.ContactList
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            dgContacts = New DataGrid : btnAddContact = New LinkButton
            OnPreRender(EventArgs.Empty)
        End Sub
        Public ReadOnly Property AddContact As LinkButton
            Get
                Return btnAddContact
            End Get
        End Property
        Public ReadOnly Property Contacts As DataGrid
            Get
                Return dgContacts
            End Get
        End Property
    End Class

    ' EI Services on a postback with one entry listed, its Edit clicked.
    Private Class ShownEIServices
        Inherits Controls.EIServices
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            btnAdd = New Button : dgEnrollment = New CommandGrid With {.DataKeyField = "id"}
            Dim ds As New BusinessLayer.EnrollmentDataSet(TestDb.ConnectionString)
            ds.EnforceConstraints = False : Dim entry As DataRow = ds.Tables("Enrollment").NewRow
            entry("id") = Guid.NewGuid : ds.Tables("Enrollment").Rows.Add(entry)
            Session("HTBLEnrollment") = ds
            dgEnrollment.DataSource = ds.Tables("Enrollment").DefaultView : dgEnrollment.DataBind()
            OnLoad(EventArgs.Empty)
        End Sub
        Public Sub Edit()
            CType(dgEnrollment, CommandGrid).Command("EditEntry")
        End Sub
    End Class

    ' A grid whose first row's command a test clicks.
    Private Class CommandGrid
        Inherits DataGrid
        Public Sub Command(ByVal name As String)
            OnItemCommand(New DataGridCommandEventArgs(Items(0), Me, New CommandEventArgs(name, Nothing)))
        End Sub
    End Class

    ' The baby's Letters tab on a postback.
    Private Class ShownBabyLetters
        Inherits Controls.BabyLetters
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            btnPrint = New Button : btnNeverPrint = New Button : btnRequest = New Button
            OnLoad(EventArgs.Empty)
        End Sub
        Public ReadOnly Property Acts As Boolean
            Get
                Return btnPrint.Visible OrElse btnNeverPrint.Visible OrElse btnRequest.Visible
            End Get
        End Property
    End Class

    ' The Tracking Status control on a postback.
    Private Class ShownTrackingStatus
        Inherits Controls.TrackingStatusControl
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            btnSave = New Button
            OnLoad(EventArgs.Empty)
        End Sub
        Public ReadOnly Property CanChange As Boolean
            Get
                Return btnSave.Enabled
            End Get
        End Property
    End Class

    ' Buttons a test clicks.
    Private Class ClickedButton
        Inherits Button
        Public Overloads Sub Click()
            OnClick(EventArgs.Empty)
        End Sub
    End Class

    Private Class ClickedInputButton
        Inherits System.Web.UI.HtmlControls.HtmlInputButton
        Public Sub Click()
            OnServerClick(EventArgs.Empty)
        End Sub
    End Class

    Private Class ShownGroupBuilder
        Inherits Controls.GroupBuilder
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lblInGroup = New Label : lblNotInGroup = New Label : lblExplanation = New Label : dgInGroup = New DataGrid : dgNotInGroup = New DataGrid
        End Sub
    End Class

    ' The contact entry, left empty.
    Private Class ShownContact
        Inherits Controls.AddUsePerson
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            dgMatches = New DataGrid : person_info = New ShownPerson(host) : party_info = New Controls.PartyInformation With {.Page = host}
        End Sub
    End Class

    Private Class ShownPerson
        Inherits Controls.PersonInformation
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            txtLastName = New TextBox : txtFirstName = New TextBox : cbDeceased = New CheckBox : multiRace = New CheckBoxList
            lblError = New Label : txtMiddleName = New TextBox : txtDOB = New TextBox : ddlGender = New DropDownList : txtAltId = New TextBox
            txtAddress = New TextBox : txtCity = New TextBox : txtState = New TextBox : txtZip = New TextBox : txtPhone = New TextBox
        End Sub
        Public WriteOnly Property TypedLastName As String
            Set(ByVal value As String)
                txtLastName.Text = value
            End Set
        End Property
        Public ReadOnly Property LastNameColor As Integer
            Get
                Return txtLastName.BackColor.ToArgb
            End Get
        End Property
    End Class

    ' New User as its first request shows it (Setup → Users → New User); Save as clicked with a user
    ' name, a strong password typed twice, the person's last name and the Screeners group.
    Private Class ShownNewUser
        Inherits NewUserControl
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            Session("choice") = True
            Session("UserId") = Nothing
            lblError = New Label : txtBoxUsername = New TextBox : txtNewPwd = New TextBox : txtConfirmPwd = New TextBox
            cbxActive = New CheckBox With {.Checked = True} : lstFacilities = New CheckBoxList : btnSave = New ClickedButton
            lckGroup = New ShownLockableDDL(New ListItem("Screeners", "EFB33BF6-E034-4534-9413-92620118EE34")) With {.Page = host} : pwdExpireDate = New ShownDateBox : AddUsePerson1 = New ShownContact(host)
        End Sub
        Public Sub Save(ByVal name As String, ByVal last_name As String)
            txtBoxUsername.Text = name : txtNewPwd.Text = "Apple63pie" : txtConfirmPwd.Text = "Apple63pie"
            CType(AddUsePerson1.PersonInfo, ShownPerson).TypedLastName = last_name
            CType(btnSave, ClickedButton).Click()
        End Sub
    End Class

    ' The EI Services pop-up as its first request in edit mode shows an entry holding the service.
    Private Class ShownEIServicesEdit
        Inherits AddEditEIServices
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal service As Guid)
            Dim entry As New DataTable
            For Each column As String In New String() {"with_party_id", "EnrolledWithName", "date_enrolled", "service", "ServiceDesc", "activities", "private_fund", "status", "StatusDesc"}
                entry.Columns.Add(column)
            Next
            entry.Rows.Add(Guid.NewGuid, "", Today, service, "Unshown", "", "N", Guid.NewGuid, "")
            host.Session("EIServicesEditRow") = entry.Rows(0)
            GetType(AddEditEIServices).GetField("sc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, host.Session("sessionContext"))
            lckEnrolledWith = New ShownLockableDDL With {.Page = host} : calDateEnrolled = New ShownDateBox With {.Page = host}
            ddlService = New DropDownList : ddlStatus = New DropDownList : txtActivities = New TextBox : cbxPrivateEnrollment = New CheckBox
            For Each bind As String In New String() {"LoadEntryForm", "BindControl"}
                GetType(AddEditEIServices).GetMethod(bind, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, Nothing)
            Next
        End Sub
        Public ReadOnly Property Service As String
            Get
                Return ddlService.SelectedValue
            End Get
        End Property
    End Class

    Private Class ShownDateBox
        Inherits Controls.HTDateBox
        Public Sub New()
            field = New TextBox
        End Sub
        Public WriteOnly Property Typed As String
            Set(ByVal value As String)
                field.Text = value
            End Set
        End Property
    End Class

    ' The Tympanometry pop-up as its first request shows a test chosen in the list and Edit clicked.
    Private Class ShownTymDetail
        Inherits TymDetail
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal tested As DataRow)
            sc = CType(host.Session("sessionContext"), SessionContext)
            sc.FacilityList = New BusinessLayer.Facility(TestDb.ConnectionString, "admin", 60).FacilityList("Y").Tables("Facility")
            host.Session("Tym_EditMode") = True : host.Session("Tym_SelectedItem") = tested
            lblTitle = New Label : lblFacility = New Label : calTestDate = New ShownDateBox With {.Page = host}
            tym1 = New ShownTympEntry With {.Page = host} : tym2 = New ShownTympEntry With {.Page = host} : lckFacility = New ShownLockableDDL With {.Page = host}
            OnPreRender(EventArgs.Empty)
        End Sub
        Public ReadOnly Property Facility As Object
            Get
                Return lckFacility.SelectedValue
            End Get
        End Property
    End Class

    Private Class ShownTympEntry
        Inherits Controls.TympEntryCtl
        Public Sub New()
            ddlEar = New DropDownList : pnlData = New Panel : ddlStage = New DropDownList : lckAudiologist = New DropDownList
            ddlType = New DropDownList : ddlResult = New DropDownList
        End Sub
    End Class

    Private Class ShownLockableDDL
        Inherits Controls.LockableDDL
        Public Sub New(ByVal ParamArray items() As ListItem)
            ddlList = New DropDownList : imgLocked = New System.Web.UI.WebControls.ImageButton
            ddlList.Items.AddRange(items)
        End Sub
    End Class

    ' Import and Merge Data with an uploaded file waiting in the facility's merge folder; Restart
    ' Upload as clicked.
    Private Class ShownMergeData
        Inherits MergeData
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal folder As String, ByVal uploaded As String)
            mstrBaseDir = folder
            Session("MergeFileName") = uploaded
            lblImportMessage = New Label : btnStartMerge = New Button : btnStartOver = New ClickedButton : ddlMergeEquipment = New DropDownList
            upload_file_panel = New Panel : lblExistingFileInfo = New Label : btnUploadFile = New Button : btnStartImport = New Button
        End Sub
        Public Sub RestartUpload()
            CType(btnStartOver, ClickedButton).Click()
        End Sub
        ' The page's message when it comes back from a merge with the given result (of one row with
        ' rowLevel) and message.
        Public Function ResultShown(ByVal result As Object, ByVal message As String, ByVal rowLevel As Boolean) As String
            sc = CType(Session("sessionContext"), SessionContext)
            dgdMergeReport = New DataGrid : btnClearAndGo = New Button
            Session("MergeResultsDataSet") = New DataSet : Session("MergeResult") = result : Session("MergeResultMsg") = message
            If rowLevel Then Session("MergeResultIsStatus") = 0 Else Session.Remove("MergeResultIsStatus")
            GetType(MergeData).GetMethod("ShowMergeResults", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Me, Nothing)
            Return lblImportMessage.Text
        End Function
        Public ReadOnly Property Message As String
            Get
                Return lblImportMessage.Text
            End Get
        End Property
    End Class

    ' The Screening tab's form in add mode for the session's baby, yesterday's test of the given type
    ' entered for both ears with the given results and the facility's screener; Add as clicked.
    Private Class ShownBabyScreenForm
        Inherits BabyScreenForm
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal type As String, ByVal right As String, ByVal left As String)
            Page = host
            Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
            GetType(BabyScreenForm).GetField("sc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, sc)
            BabyEventTests = CType(Common.GetBLObject("EventTestFreq", Session), BusinessLayer.EventTestFreq)
            BabyEventTests.getFreshEventTestFreqDataSet(sc.Baby.Id, "S")
            lblErrors = New Label : lblErrorsDesc = New Label : txtErrors = New TextBox : btnAdd = New ClickedButton
            BabyScreeningResultsEntry1 = New ShownScreeningEntry(host, type, right, left)
        End Sub
        Public Sub Add()
            CType(btnAdd, ClickedButton).Click()
        End Sub
        Public ReadOnly Property Errors As String
            Get
                Return txtErrors.Text
            End Get
        End Property
        Public ReadOnly Property TestsAdded As Integer
            Get
                Return BabyEventTests.getCurrentEventTestFreqDataSet().Tables("procTestListForBaby").Select("", "", DataViewRowState.Added).Length
            End Get
        End Property
    End Class

    Private Class ShownScreeningEntry
        Inherits BabyScreeningResultsEntry
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal type As String, ByVal right As String, ByVal left As String)
            Page = host
            Dim screener As New ListItem("Audiologist, Staff", "F066E1A3-4091-4F04-A595-E4346D0BCF17")
            HTDateBox1 = New ShownDateBox With {.Page = host, .Typed = Today.AddDays(-1).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)}
            ddlStage = New DropDownList : ddlStage.Items.Add(New ListItem("Inpatient", "BBBBBBBB-FA1C-4398-9230-045D3CE59643"))
            ddlHours = New DropDownList : ddlHours.Items.Add("00") : ddlMinutes = New DropDownList : ddlMinutes.Items.Add("00")
            ddlTestResultsR = New DropDownList : ddlTestResultsR.Items.Add(New ListItem("Result", right))
            ddlTestResultsL = New DropDownList : ddlTestResultsL.Items.Add(New ListItem("Result", left))
            txtRightID = New TextBox : txtLeftID = New TextBox : ddlSource = New DropDownList
            lckFacility = New ShownLockableDDL(New ListItem("Main Facility", "115A570F-AA48-547A-B5AE-B920032BB189")) With {.Page = host}
            lckRScreener = New ShownLockableDDL(screener) With {.Page = host} : lckLScreener = New ShownLockableDDL(screener) With {.Page = host}
            lckType = New ShownLockableDDL(New ListItem("Test", type)) With {.Page = host}
        End Sub
    End Class

    ' The Transitions control on a postback with its note editor open, over a protocol engine that
    ' holds no history; SaveNote types the note and clicks Save Note.
    Private Class ShownTransitions
        Inherits Controls.Transitions
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            txtErrors = New TextBox : lblTitle = New Label : lblXnHistory = New Label : lblNoHistory = New Label : chkFilterActions = New CheckBox
            dgdXnHistory = New DataGrid : dgdXns = New DataGrid : txtEditNote = New TextBox : btnSaveNote = New ClickedButton : btnCancelNote = New Button
            myProtEngine = New BusinessLayer.BabyTransitions(TestDb.ConnectionString, "admin", 60)
        End Sub
        Public Sub SaveNote(ByVal note As String)
            txtEditNote.Text = note
            CType(btnSaveNote, ClickedButton).Click()
        End Sub
        Public ReadOnly Property EditorOpen As Boolean
            Get
                Return btnSaveNote.Visible AndAlso txtEditNote.Visible
            End Get
        End Property
        Public ReadOnly Property Errors As String
            Get
                Return If(txtErrors.Visible, txtErrors.Text, "")
            End Get
        End Property
    End Class

    ' A pick list entry's pop-up as its first request shows it, opened from Setup → Pick Lists on
    ' the given list by an administrator; Press clicks its button (Save, Change or Delete).
    Private Class ShownPickListDetail
        Inherits codeTableDetail
        Public Sub New(ByVal host As System.Web.UI.Page, ByVal table As String)
            GetType(System.Web.UI.Page).GetField("_request", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, host.Request)
            InRequest(Me, host)
            Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
            sc.User.Id = New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6") : sc.User.AccessRights.Add(New AccessRight(Guid.Empty, "Administration"))
            Session("codeTableName_c") = table
            Session("DScodeTable_c") = CType(Common.GetBLObject("CodeTable", Session), BusinessLayer.CodeTable).getFullCodeTableList(table)
            lblEditInfo = New Label : lblTableInfo = New Label : lblError = New Label : txtDescription = New TextBox : chkShowed = New CheckBox
            txtAltCode = New TextBox : btnChange = New ClickedButton : btnCancel = New Button
            OnLoad(EventArgs.Empty)
        End Sub
        Public Sub Press()
            CType(btnChange, ClickedButton).Click()
        End Sub
    End Class

    ' A pick list with its grid's columns as its markup has them: the Shown box and the visibility fifth.
    Private Class ShownPickList
        Inherits Controls.codeTable
        Implements System.Web.UI.ITemplate
        Public Sub New(ByVal host As System.Web.UI.Page)
            Page = host
            lblError = New Label : dgCodeTable = New DataGrid With {.AutoGenerateColumns = False}
            dgCodeTable.Columns.Add(New TemplateColumn With {.ItemTemplate = Me})
            For Each field As String In New String() {"description", "alt_code", "date_obsoleted", "visibility"}
                dgCodeTable.Columns.Add(New BoundColumn With {.DataField = field})
            Next
        End Sub
        Public Sub InstantiateIn(ByVal container As System.Web.UI.Control) Implements System.Web.UI.ITemplate.InstantiateIn
            container.Controls.Add(New CheckBox With {.ID = "chkShowed"})
        End Sub
        Public ReadOnly Property Grid As DataGrid
            Get
                Return dgCodeTable
            End Get
        End Property
    End Class
End Class
