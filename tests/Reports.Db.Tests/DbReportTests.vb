Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4_Reports
Imports HiTrack_4_Reports.Reports

' The reports through the 006 report classes the report launchers call, on babies entered for each
' test in a facility of its own, against the databases the SQL Server stand-in serves.
Public Class DbReportTests
    ''' <summary>
    ''' The Guid-typed values go to business-layer and report calls that take a Guid, and the String
    ''' ones are bound as SQL parameters or pasted into condition text. That is why InpatientStage
    ''' needs ToString() wherever a stage string is expected. The reports turn these codes into the
    ''' labels the tests assert, such as "TEOAE", "Pass" and "Sensorineural".
    ''' </summary>
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly InpatientState As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59642")
    Private Shared ReadOnly InpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    ''' <summary>
    ''' Kept as a String because its only use is as the stage value AddTest binds into the Event
    ''' row.
    ''' </summary>
    Private Const OutpatientStage As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"
    Private Shared ReadOnly InProgress As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
    Private Const InpPass As String = "A1D54BAB-E500-0000-0000-00000000001A"
    Private Const InpReferred As String = "A1D54BAB-E500-0000-0000-00000000001B"
    Private Const OutpPass As String = "A1D54BAB-E500-0000-0000-000000000061"
    Private Const Sensorineural As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59605"
    Private Const Moderate As String = "00DABBBB-FA1C-4398-9230-045D3CE59602"
    Private Const NoLoss As String = "00DABBBB-FA1C-4398-9230-045D3CE59605"
    Private Const Teoae As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59601"
    Private Const Pass As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59601"
    ''' <summary>
    ''' Bound as a string in AddTest, and wrapped in New Guid(...) where LabTestingReport's clause
    ''' builders need Guid arrays.
    ''' </summary>
    Private Const CmvSaliva As String = "DAF0BBBB-FA1C-4398-9230-045D3CE596C0"
    Private Const CmvDetected As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59615"

    ' ---- babies and their records ------------------------------------------------------------

    Private Shared Sub Exec(sql As String, ParamArray values() As Object)
        ' Each call opens and disposes its own connection and runs without a transaction, so every
        ' insert stands on its own the moment it returns. A later Exec, or a report run on a fresh
        ' connection, therefore sees it.
        Using cn As New SqlConnection(ConnectionString)
            cn.Open()
            Dim cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                ' Values are named by position, @p0 for the first, @p1 for the next and so on. The
                ' SQL text must use exactly those names in that order, and a missing value leaves
                ' its placeholder unbound, so the command fails.
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            ' Nothing is returned. A failed insert surfaces as the SqlException this call throws,
            ' which fails the test that called it.
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' A facility of its own (the main facility's protocol), so the counts are the test's babies.
    Private Shared Function NewFacility() As Guid
        ' A fresh Guid per test, so no two tests share a facility and rows left by earlier runs
        ' never enter a test's counts.
        Dim id As Guid = Guid.NewGuid()
        ' "RF" plus the first 10 hex digits of the Guid's "N" form gives a 12-character name that
        ' differs from test to test.
        Dim name As String = "RF" & id.ToString("N").Substring(0, 10)
        ' The Party row and the Facility row share one id and one name. The report views filter on
        ' this id through AtFacility.
        Exec("insert into Party (id, is_person, party_name, deleted) values (@p0, 'N', @p1, 'N')", id, name)
        Exec("insert into Facility (id, is_person, party_name, deleted, visibility) values (@p0, 'N', @p1, 'N', 1)", id, name)
        ' Links the Default2Stage protocol, which InpatientScreeningReport is also told through
        ' ProtocolID, so the facility's babies sit under the same stages the tests write.
        Exec("insert into Protocol_Used_By_Facility (facility_id, protocol_id) values (@p0, @p1)", id, Default2Stage)
        Return id
    End Function

    ' A baby of the facility, added the way the baby screen adds one.
    Private Shared Function AddBaby(facility As Guid, last As String, Optional gender As Char = "F"c, Optional born As Date = Nothing, Optional medId As String = Nothing) As Guid
        ' An unset Date is Nothing, equal to Date.MinValue, so this comparison catches a missing
        ' argument. Every baby without an explicit birth date is born at the same fixed moment,
        ' and the age and month counts asserted below are worked from it.
        If born = Nothing Then born = New DateTime(2026, 3, 4, 10, 0, 0)
        ' A fresh medical id per baby keeps the duplicate reports from pairing babies by accident.
        ' Only DuplicateReportsFindTheSharedMedicalIdAndName passes one id to two babies on
        ' purpose.
        If medId Is Nothing Then medId = "M" & Guid.NewGuid().ToString("N").Substring(0, 10)
        ' The baby is written through babyDetail rather than by Exec, so the rows it adds
        ' alongside the Baby row match what the application itself writes.
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        ' Every baby gets first name "Ann" and weight 3200. It is placed at the facility under
        ' InpatientState, Default2Stage, InpatientStage and InProgress. Shared first names matter
        ' in the custom duplicates test, and the weight matters in the last filter test.
        bd.BabyDetailInsert(id, last, "Ann", "", medId, InpatientState, facility, Guid.Empty, -1, "", "N"c, "N"c, 38, "",
                            3200, "N"c, -1, facility, born, "N"c, "", "", "", gender, "admin",
                            Default2Stage, InpatientStage, InProgress, DateTime.Now)
        Return id
    End Function

    Private Shared Sub Classify(baby As Guid, code As String)
        ' Each call adds another row rather than replacing one, so a baby can hold several
        ' classifications. FlowChartCountsTheBabiesByBox gives one baby an inpatient and an
        ' outpatient one.
        Exec("insert into Baby_Classification (baby_id, classf_code, change_datetime) values (@p0, @p1, NOW())", baby, code)
    End Sub

    ' A screening test, made the most conclusive result of its stage and ear.
    Private Shared Function AddTest(baby As Guid, facility As Guid, stage As String, ear As String, type As String, result As String, tested As Date, Optional mcr As Boolean = True) As Guid
        ' One event and one test per call. Two ears, or a second test type, need two calls.
        Dim ev As Guid = Guid.NewGuid(), test As Guid = Guid.NewGuid()
        ' The Event row carries the facility and stage. The Test row below hangs off it by
        ' event_id, which is how a test gets its stage.
        Exec("insert into Event (id, baby_id, facility_id, stage_code, event_date, event_type) values (@p0, @p1, @p2, @p3, @p4, 'S')", ev, baby, facility, stage, tested)
        Exec("insert into Test (ID, event_id, test_type, ear, result, test_date) values (@p0, @p1, @p2, @p3, @p4, @p5)", test, ev, type, ear, result, tested)
        ' With mcr left True, the test is also written as the computed most conclusive result for
        ' its stage and ear. The inpatient columns and counts the tests assert read such rows. The
        ' lab and ABR tests pass False, so they exist only as events and tests.
        If mcr Then
            Exec("insert into Most_Conclusive_Result (id, baby_id, for_stage_code, is_computed, test_id, for_ear, date_determined_on) values (@p0, @p1, @p2, 'Y', @p3, @p4, NOW())",
                 Guid.NewGuid(), baby, stage, test, ear)
        End If
        ' The test id is returned so callers can attach rows to it, as the ABR test does with its
        ' Frequency_Measurement.
        Return test
    End Function

    Private Shared Sub AddDisposition(baby As Guid, ear As String, type As String, degree As String, confirmed As Date)
        ' Always confirmed, with date_confirmed filled. AmplificationReportListsTheFittedBabies
        ' writes its own row with only date_evaluated to cover a confirmation without a confirm
        ' date.
        Exec("insert into Hearing_Disposition (id, baby_id, confirmed, ear, disposition_type, degree_of_loss, date_confirmed) values (@p0, @p1, 'Y', @p2, @p3, @p4, @p5)",
             Guid.NewGuid(), baby, ear, type, degree, confirmed)
    End Sub

    Private Shared Function Criteria() As DataSet
        ' A fresh, empty criteria set for each argument. The reports take two of them, and a call
        ' never shares one with another call.
        Dim ds As New DataSet()
        ds.Tables.Add("criteria").Columns.Add("criteriaName")
        ds.Tables("criteria").Columns.Add("criteriaValue")
        ds.Tables.Add("advCriteria").Columns.Add("criteriaDesc")
        Return ds
    End Function

    Private Shared Function AtFacility(facility As Guid) As String
        ' Quoted default Guid text is appended to the condition each report builds on
        ' vwBabyFullForFacility. Other conditions can follow with " AND ".
        Return "dbo.vwBabyFullForFacility.facility_id = '" & facility.ToString() & "'"
    End Function

    Private Shared Function Ids(t As DataTable, Optional column As String = "id") As List(Of Guid)
        ' Row order is kept, so asserting on ToArray checks the report's ordering as well as its
        ' membership. A DBNull or non-Guid value in the column makes the CType throw.
        Return t.Rows.Cast(Of DataRow).Select(Function(r) CType(r(column), Guid)).ToList()
    End Function

    Private Shared Function Row(t As DataTable, column As String, value As String) As DataRow
        ' Single throws on no match and on more than one, so every lookup also asserts that the
        ' label appears exactly once. Values are compared as text, so numeric and string cells
        ' both work.
        Return t.Rows.Cast(Of DataRow).Single(Function(r) r(column).ToString() = value)
    End Function

    ' ---- the list reports the report list offers first --------------------------------------

    <Fact>
    Public Sub InpatientScreeningListsTheFacilitysBabiesWithTheirResults()
        ' Only this facility's two babies take part, so every count and percentage below is out of
        ' 2.
        Dim fac As Guid = NewFacility()
        ' Bravo is added before Alpha, so the {a, b} order asserted below comes from the report's
        ' ordering, not from insertion order.
        Dim b As Guid = AddBaby(fac, "Bravo"), a As Guid = AddBaby(fac, "Alpha")
        Classify(a, InpPass)
        Classify(b, InpReferred)
        ' Only Alpha has a test, so only its row carries the stage1_L columns.
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        Dim rpt As New InpatientScreeningReport(ConnectionString)
        ' The inpatient report reads its stages through the protocol. Default2Stage is the one
        ' NewFacility linked and the one AddTest's stage belongs to.
        rpt.ProtocolID = Default2Stage

        Dim ds As DataSet = rpt.winRun(AtFacility(fac), "Y", False, "", "F", "Child's Name", Criteria(), Criteria())

        ' Alpha first, then Bravo, each once.
        Assert.Equal({a, b}, Ids(ds.Tables("BabyInfo")).ToArray())
        Dim alpha As DataRow = ds.Tables("BabyInfo").Rows(0)
        Assert.Equal("TEOAE", alpha("stage1_L_TestType"))
        Assert.Equal("Pass", alpha("stage1_L_TestResult"))
        ' One inpatient pass (a) and one referral (b) among 2 babies. The referral is 1 of 2,
        ' which reads "50%".
        Assert.Equal("1", Row(ds.Tables("Inp_summary"), "Category", "Inpatient Pass:")("Count"))
        Assert.Equal("50%", Row(ds.Tables("Inp_summary"), "Category", "Inpatient Referred:")("Percentage"))
        ' No baby has an outpatient classification, so both fall under "No Info.:".
        Assert.Equal("2", Row(ds.Tables("Outp_summary"), "Category", "No Info.:")("Count"))
        ' The nursery counts summed over all rows give the 2 babies back, each in exactly one
        ' nursery row.
        Assert.Equal(2, CInt(ds.Tables("Nursery_summary").Compute("sum(nursery_count)", "")))
    End Sub

    <Fact>
    Public Sub OutpatientScreeningListsOnlyBabiesWithAnOutpatientStatus()
        Dim fac As Guid = NewFacility()
        ' Both babies are at the facility, but only a gets an outpatient status. That is what the
        ' test relies on.
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        Classify(a, OutpPass)
        Dim rpt As New OutpatientScreeningReport(ConnectionString)

        Dim ds As DataSet = rpt.winRun(AtFacility(fac), "N", False, "", "F", "", Criteria(), Criteria())

        ' b has no outpatient classification and is left out entirely, not listed with an empty
        ' status.
        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("1", Row(ds.Tables("Outp_summary"), "Category", "Outpatient Pass:")("Count"))
    End Sub

    <Fact>
    Public Sub NeedOutpatientScreeningListsTheReferredBabies()
        ' a is referred from inpatient screening and b passed. Only the referral should need an
        ' outpatient screening.
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        Classify(a, InpReferred)
        Classify(b, InpPass)

        Dim ds As DataSet = New NeedOutpatientScreeningReport(ConnectionString).winRun(AtFacility(fac), "N", False, "", "F", "", Criteria(), Criteria())

        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
    End Sub

    <Fact>
    Public Sub PhysicianReportGroupsTheBabiesByPrimaryCareProvider()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' Each baby gets its own provider: a is paired with "Zorn" and b with "Abel". Person rows
        ' share the Party row's id.
        For Each pair In {Tuple.Create(a, "Zorn"), Tuple.Create(b, "Abel")}
            Dim doc As Guid = Guid.NewGuid()
            Exec("insert into Party (id, is_person, party_name, deleted) values (@p0, 'Y', @p1, 'N')", doc, pair.Item2)
            Exec("insert into Person (id, last_name, first_name, is_person, deleted) values (@p0, @p1, 'Doc', 'Y', 'N')", doc, pair.Item2)
            ' The Contact_Role links the provider to the baby by for_party_id. This role type is
            ' the one the report groups by.
            Exec("insert into Contact_Role (contact_id, for_party_id, contact_role_type, role_start) values (@p0, @p1, 'CAAABBBB-FA1C-4398-9230-045D3CE59645', NOW())", doc, pair.Item1)
        Next

        Dim ds As DataSet = New PhysicianReport(ConnectionString).winRun(AtFacility(fac), "Y", False, "dbo.vwBabyFullForFacility.last_name", "F", "", Criteria(), Criteria())

        ' By baby name Alpha would come first, yet b leads. The grouping by provider, where "Abel"
        ' sorts before "Zorn", comes ahead of the last_name sort passed in.
        Assert.Equal({b, a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Abel", ds.Tables("BabyInfo").Rows(0)("Physician_last_name"))
    End Sub

    ' "[Unspecified]" (Guid.Empty) ticked in the launchers' physician list takes the babies with no
    ' primary care provider.
    <Fact>
    Public Sub PhysicianReportUnspecifiedTakesTheBabiesWithNoPhysician()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        Dim doc As Guid = Guid.NewGuid()
        ' Only a Person row is written here, with no Party row. It is enough to give b a provider
        ' link.
        Exec("insert into Person (id, last_name, first_name, is_person, deleted) values (@p0, 'Abel', 'Doc', 'Y', 'N')", doc)
        Exec("insert into Contact_Role (contact_id, for_party_id, contact_role_type, role_start) values (@p0, @p1, 'CAAABBBB-FA1C-4398-9230-045D3CE59645', NOW())", doc, b)

        ' Guid.Empty in the Physician_id list stands for "[Unspecified]", as the comment above
        ' says, so only babies with no provider link match.
        Dim ds As DataSet = New PhysicianReport(ConnectionString).winRun(AtFacility(fac) & " AND Physician_id in ('" & Guid.Empty.ToString() & "')", "N", False, "", "F", "", Criteria(), Criteria())

        ' b has a provider and drops out. a, with no Contact_Role row, is the one left.
        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
    End Sub

    <Fact>
    Public Sub HearingLossReportTakesTheConfirmedLossesAskedFor()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' Both are left-ear sensorineural dispositions confirmed the same day. a's degree is
        ' Moderate and b's is NoLoss, so the two runs below can tell them apart.
        AddDisposition(a, "L", Sensorineural, Moderate, New DateTime(2026, 5, 10))
        AddDisposition(b, "L", Sensorineural, NoLoss, New DateTime(2026, 5, 10))
        ' This enrollment is for a only. Its status row is what shows as "Enrolled" in the
        ' Enrollment table.
        Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, 'C3F9A070-C8F9-5F92-914F-8FF7DD619865', '45FA4B66-5857-5FE9-B85A-19527D7C850E')",
             Guid.NewGuid(), a, New DateTime(2026, 6, 1))
        Dim rpt As New HearingLossReport(ConnectionString)

        ' With the last three flags True, False, False, only a's moderate loss is kept and b's
        ' NoLoss disposition is not, although both are Sensorineural.
        Dim ds As DataSet = rpt.winRun(AtFacility(fac), "", "N", False, "", "F", "", Criteria(), Criteria(), True, False, False)

        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Sensorineural", ds.Tables("HearingLossResult").Rows(0)("Disposition_Type"))
        ' a was born at the fixed default moment and confirmed about two months and six days
        ' later, which gives 2 whole months.
        Assert.Equal(2, CInt(ds.Tables("HearingLossResult").Rows(0)("conf_age_months")))
        Assert.Equal("Enrolled", ds.Tables("Enrollment").Rows(0)("status_description"))

        ' The disposition-type clause starts with " and", so it is joined straight onto the
        ' report's own conditions. The flags False, False, True select the other disposition set.
        ds = New HearingLossReport(ConnectionString).winRun(AtFacility(fac), " and hearing_disposition.disposition_type in('" & Sensorineural & "')",
                                                            "N", False, "", "F", "", Criteria(), Criteria(), False, False, True)
        ' Now only b, whose degree is NoLoss, is listed, while a's Moderate disposition drops out.
        Assert.Equal({b}, Ids(ds.Tables("BabyInfo")).ToArray())
    End Sub

    <Fact>
    Public Sub NeedDxReportListsTheOpenRecommendations()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' Only a has an open recommended action of the type passed to ActionWhereClause below. b
        ' has none and must not be listed.
        Exec("insert into Recommended_Action (id, baby_id, type, status, date_recommended) values (@p0, @p1, '00C0BBBB-FA1C-4398-9230-045D3CE59603', '0E00BBBB-FA1C-4398-9230-045D3CE59605', NOW())", Guid.NewGuid(), a)
        Dim rpt As New NeedDxReport(ConnectionString)

        ' the action clause as both launchers send it
        Dim ds As DataSet = rpt.winRun("", " WHERE 1=1 " & rpt.ActionWhereClause({New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59603")}), "N", "Y", False, "", "F", "", Criteria(), Criteria(), True, fac)

        ' The extra condition text comes in through the second argument. The first argument is
        ' empty and the facility is passed separately as fac.
        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Needs Diagnostic ABR", ds.Tables("BabyInfo").Rows(0)("Recom_action_desc"))
        ' The report's fourth table, at index 3, is the notes table. Callers that address tables
        ' by position depend on that order.
        Assert.Equal("Notes", ds.Tables(3).TableName)
    End Sub

    ' An action type chosen with "none" and a date from which the actions count: an action with no
    ' type recommended before that date leaves its baby out.
    <Fact>
    Public Sub NeedDxReportKeepsTheDateBoundWithTheUntypedActions()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' a's action is typed and recommended after the from date passed below.
        Exec("insert into Recommended_Action (id, baby_id, type, status, date_recommended) values (@p0, @p1, '00C0BBBB-FA1C-4398-9230-045D3CE59603', '0E00BBBB-FA1C-4398-9230-045D3CE59605', @p2)", Guid.NewGuid(), a, New DateTime(2026, 6, 1))
        ' b's action has no type column value and was recommended a year before that date.
        Exec("insert into Recommended_Action (id, baby_id, status, date_recommended) values (@p0, @p1, '0E00BBBB-FA1C-4398-9230-045D3CE59605', @p2)", Guid.NewGuid(), b, New DateTime(2025, 6, 1))
        Dim rpt As New NeedDxReport(ConnectionString)

        ' The date clause and the action clause are joined onto " WHERE 1=1 ". Guid.Empty in the
        ' type list is the "none" choice, which admits untyped actions.
        Dim ds As DataSet = rpt.winRun("", " WHERE 1=1 " & rpt.ActionDateWhereClause(New DateTime(2026, 1, 1), New DateTime(1900, 1, 1), "recommended_action.date_recommended") &
                                       rpt.ActionWhereClause({New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59603"), Guid.Empty}), "N", "Y", False, "", "F", "", Criteria(), Criteria(), True, fac)

        ' b's untyped action would match "none" but falls before the date bound. a remains.
        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
    End Sub

    <Fact>
    Public Sub RiskIndicatorReportListsTheBabiesAtRisk()
        Dim fac As Guid = NewFacility()
        ' a is male and b keeps the default "F", so the gender summary can count exactly one male.
        Dim a As Guid = AddBaby(fac, "Alpha", "M"c), b As Guid = AddBaby(fac, "Bravo")
        Dim set1 As Guid = Guid.NewGuid()
        Exec("insert into Risk_Indicators (id, baby_id) values (@p0, @p1)", set1, a)
        ' One indicator answered 'Y' in a's indicator set. The report shows it under the label
        ' "Birth Weight".
        Exec("insert into Risk_Indicator_Result (indicators_id, indicator_id, result) values (@p0, 'A0C0BBB1-FA1C-4398-9230-045D3CE59605', 'Y')", set1)
        AddDisposition(a, "R", Sensorineural, Moderate, New DateTime(2026, 5, 4))
        Dim rpt As New RiskIndicatorReport(ConnectionString)
        ' The criteria are set up for this facility before Run is called.
        rpt.SetUpCriteria(fac, Guid.Empty)

        Dim ds As DataSet = rpt.Run(AtFacility(fac), "Y", False, "N", "", "F", "", Criteria(), Criteria())

        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Birth Weight", ds.Tables("RiskIndicator_list").Rows(0)("risk_label"))
        Assert.Equal(1, CInt(Row(ds.Tables("Summary_risk_count"), "risk_label", "Birth Weight")("risk_count")))
        ' Only a is listed, and a is male, so maleCount is 1.
        Assert.Equal(1, CInt(ds.Tables("Summary_gender_count").Rows(0)("maleCount")))
        ' a's disposition is on the right ear, so it is counted in the _R column for
        ' Sensorineural.
        Assert.Equal(1, CInt(Row(ds.Tables("Summary_disType_count"), "disType_label", "Sensorineural")("disType_R_count")))
        ' ContactInfo is keyed by baby_id rather than id, hence the column argument to Ids.
        Assert.Equal({a}, Ids(ds.Tables("ContactInfo"), "baby_id").ToArray())
    End Sub

    <Fact>
    Public Sub AmplificationReportListsTheFittedBabies()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' a's loss is confirmed with a confirm date, and its fitting about sixteen days later
        ' falls inside one month.
        AddDisposition(a, "L", Sensorineural, Moderate, New DateTime(2026, 5, 4))
        Exec("insert into Amplification (id, baby_id, ear, type, date_fitted) values (@p0, @p1, 'L', '714C7EE4-9745-51CA-870E-1BD7841B6564', @p2)", Guid.NewGuid(), a, New DateTime(2026, 5, 20))
        ' b's loss is confirmed without a confirm date: it counts from its evaluation.
        Exec("insert into Hearing_Disposition (id, baby_id, confirmed, ear, disposition_type, degree_of_loss, date_evaluated) values (@p0, @p1, 'Y', 'L', @p2, @p3, @p4)",
             Guid.NewGuid(), b, Sensorineural, Moderate, New DateTime(2026, 5, 4))
        ' b is fitted about two and a half months after its evaluation, outside the one-month
        ' window.
        Exec("insert into Amplification (id, baby_id, ear, type, date_fitted) values (@p0, @p1, 'L', '714C7EE4-9745-51CA-870E-1BD7841B6564', @p2)", Guid.NewGuid(), b, New DateTime(2026, 7, 20))

        ' This report's condition is written against the baby table directly, here limited to
        ' babies with an Amplification row. The facility goes in as its own argument.
        Dim ds As DataSet = New AmplificationReport(ConnectionString).winRun("baby.id in (Select baby_id From Amplification)", "N", fac, False, "", "F", "", Criteria(), Criteria())

        Assert.Equal({a, b}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Hearing Aid", ds.Tables("Amplification").Rows(0)("type"))
        ' Both losses count as confirmed, including b's with no date_confirmed, so the total is 2.
        Assert.Equal(2, CInt(ds.Tables("AmplificationSummary").Rows(0)("confirmed_loss_count")))
        ' Only a's sixteen-day gap is within a month. b's gap of over two months is not counted.
        Assert.Equal(1, CInt(ds.Tables("AmplificationSummary").Rows(0)("fitted_within_1_month")))
    End Sub

    <Fact>
    Public Sub DuplicateReportsFindTheSharedMedicalIdAndName()
        Dim fac As Guid = NewFacility()
        ' A shared id unique to this run, so only these two babies can pair on it.
        Dim medId As String = "D" & Guid.NewGuid().ToString("N").Substring(0, 10)
        ' a and b share the medical id, the last name "Twin", and AddBaby's first name "Ann". c
        ' differs in last name and medical id.
        Dim a As Guid = AddBaby(fac, "Twin", medId:=medId), b As Guid = AddBaby(fac, "Twin", medId:=medId), c As Guid = AddBaby(fac, "Other")

        Dim ds As DataSet = New DuplicateMedicalIdReport(ConnectionString).GenerateDataCleaningReport(AtFacility(fac), "F", "", Criteria())
        ' Both lists are sorted before comparing because only membership is checked here, not the
        ' order of the duplicate rows.
        Assert.Equal({a, b}.OrderBy(Function(g) g), Ids(ds.Tables("DuplicateMedicalId")).OrderBy(Function(g) g))

        ds = New ProbableDuplicatesReport(ConnectionString).GenerateDataCleaningReport(AtFacility(fac), "F", "", Criteria())
        Assert.Equal({a, b}.OrderBy(Function(g) g), Ids(ds.Tables("DuplicateMedicalId")).OrderBy(Function(g) g))

        ' The trailing comma in the column list is as the caller passes it. The chosen columns
        ' come back in the order listed.
        ds = New CustomDuplicatesReport(ConnectionString).GenerateDataCleaningReport(AtFacility(fac), "first_name,gender,", "F", "", Criteria())
        ' All three babies share first name "Ann" and gender "F", so c joins a and b in the custom
        ' duplicates.
        Assert.Equal(3, ds.Tables("CustomDuplicates").Rows.Count)
        ' The result holds id and duplicate_group first, followed by exactly the chosen columns.
        Assert.Equal({"id", "duplicate_group", "first_name", "gender"}, ds.Tables("CustomDuplicates").Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).ToArray())
    End Sub

    <Fact>
    Public Sub LabTestingReportListsTheLabTests()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' The lab test sits at its own stage with ear "S" and no most conclusive result row, as
        ' lab tests are stored apart from screening results.
        AddTest(a, fac, "BBBBBBBB-FA1C-4398-9230-045D3CE59676", "S", CmvSaliva, CmvDetected, New DateTime(2026, 3, 10), False)
        AddTest(b, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        Dim rpt As New LabTestingReport(ConnectionString)

        ' The test-type clause and the type-and-result clause together select babies with a CMV
        ' saliva test whose result is CMV detected.
        Dim ds As DataSet = rpt.winRun(rpt.TestTypeWhereClause({New Guid(CmvSaliva)}), rpt.TestWhereClause({New Guid(CmvSaliva)}, {New Guid(CmvDetected)}),
                                       "N", fac, False, "", "F", "", Criteria(), Criteria())

        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        ' b's inpatient TEOAE pass matches neither clause and is not listed.
        Assert.Equal("CMV Detected", ds.Tables("LabTesting").Rows(0)("test_result_desc"))
    End Sub

    <Fact>
    Public Sub EarlyInterventionReportListsTheEnrollments()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha"), b As Guid = AddBaby(fac, "Bravo")
        ' a is enrolled in the service listed in ei below, about three months and six days after
        ' birth.
        Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, 'C3F9A070-C8F9-5F92-914F-8FF7DD619865', '45FA4B66-5857-5FE9-B85A-19527D7C850E')",
             Guid.NewGuid(), a, New DateTime(2026, 6, 10))
        ' b's enrollment is under another service, so the service clause leaves it out.
        Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, '85F77A72-24FB-5312-9A67-C430C3825949', '1EAF4ACF-A618-5EB6-86BB-A8521D8038F6')",
             Guid.NewGuid(), b, New DateTime(2026, 6, 1))
        Dim rpt As New EarlyInterventionReport(ConnectionString)
        Dim ei As Guid() = {New Guid("C3F9A070-C8F9-5F92-914F-8FF7DD619865")}

        ' The same ei array feeds both clause builders. Guid.Empty is passed as the second array
        ' to EnrollmentWhereClause.
        Dim ds As DataSet = rpt.winRun(rpt.ServiceTypeWhereClause(ei), rpt.EnrollmentWhereClause(ei, {Guid.Empty}), "N", fac, False, "", "F", "", Criteria(), Criteria())

        Assert.Equal({a}, Ids(ds.Tables("BabyInfo")).ToArray())
        Assert.Equal("Early Intervention", ds.Tables("EarlyIntervention").Rows(0)("ServiceDesc"))
        ' About three months and six days from birth to enrollment gives 3 whole months.
        Assert.Equal(3, CInt(ds.Tables("EarlyIntervention").Rows(0)("Age_At_Enrollment")))
    End Sub

    ' ---- summaries ----------------------------------------------------------------------------

    <Fact>
    Public Sub HospitalSummaryCountsTheFacilitysBabies()
        Dim fac As Guid = NewFacility()
        ' Three babies: one passed, one referred, one never classified.
        Classify(AddBaby(fac, "Alpha"), InpPass)
        Classify(AddBaby(fac, "Bravo"), InpReferred)
        AddBaby(fac, "Charlie")
        Dim rpt As New HospitalSummary(ConnectionString)
        ' The summary reads its grouping from GroupBy and GroupID, so both are set before Run.
        rpt.GroupBy = GROUP_BY_OPTION.NO_GROUP
        rpt.GroupID = fac

        Dim ds As DataSet = rpt.Run(AtFacility(fac), "N", False, "N", "", "F", "", Criteria(), Criteria())

        Dim inp As DataRow = ds.Tables("InpResults").Rows(0)
        Assert.Equal(1, CInt(inp("Passed")))
        Assert.Equal(1, CInt(inp("Referred")))
        ' Total counts all three, including the baby with no classification.
        Assert.Equal(3, CInt(inp("Total")))
        ' With NO_GROUP, the g_or_f table carries the facility given as GroupID.
        Assert.Equal(fac, CType(ds.Tables("g_or_f").Rows(0)("id"), Guid))
    End Sub

    <Fact>
    Public Sub FlowChartCountsTheBabiesByBox()
        Dim fac As Guid = NewFacility()
        Classify(AddBaby(fac, "Alpha"), InpPass)
        ' b is referred at inpatient screening and then passes outpatient screening. a only passes
        ' inpatient.
        Dim b As Guid = AddBaby(fac, "Bravo")
        Classify(b, InpReferred)
        Classify(b, OutpPass)
        Dim rpt As New FlowChartReport(ConnectionString)
        rpt.GroupBy = GROUP_BY_OPTION.NO_GROUP
        rpt.GroupID = fac

        Dim ds As DataSet = rpt.Run(AtFacility(fac), "N", False, "N", "", "F", "", Criteria(), Criteria())

        Assert.Equal(2, ds.Tables("AllBabies").Rows.Count)
        ' Only b is in the inpatient Referred box. a's pass is counted elsewhere.
        Assert.Equal(1, CInt(Row(ds.Tables("InpScreened"), "label", "Referred")("bcount")))
        ' No baby is deceased and both are classified, so these boxes read 0. They must still
        ' appear, because Row throws on a missing label.
        Assert.Equal(0, CInt(Row(ds.Tables("InpCount"), "label", "Deceased")("bcount")))
        Assert.Equal(0, CInt(Row(ds.Tables("InpCount"), "label", "Not Screened")("bcount")))
        Assert.Equal(2, CInt(Row(ds.Tables("TotalCount"), "label", "Infants")("bcount")))
        ' b's outpatient pass shows in the left-ear box as 1 and leaves the right-ear box at 0.
        Assert.Equal(1, CInt(Row(ds.Tables("OutpLCount"), "label", "Passed")("bcount")))
        Assert.Equal(0, CInt(Row(ds.Tables("OutpRCount"), "label", "Passed")("bcount")))
    End Sub

    <Fact>
    Public Sub TechSummaryCountsTheScreeningTechnology()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha")
        ' Two tests for one baby, one per ear, both TEOAE at the inpatient stage.
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        AddTest(a, fac, InpatientStage.ToString(), "R", Teoae, Pass, New DateTime(2026, 3, 5))
        AddBaby(fac, "Bravo")
        Dim rpt As New TechSummary(ConnectionString)
        rpt.GroupBy = GROUP_BY_OPTION.NO_GROUP
        rpt.GroupID = fac

        Dim ds As DataSet = rpt.Run(AtFacility(fac), "N", False, "N", "", "F", "", Criteria(), Criteria())

        Dim row As DataRow = ds.Tables("TechSummary").Rows(0)
        ' b has no test and still counts toward the total.
        Assert.Equal(2, CInt(row("total_babies")))
        ' a's two ears count once, as one baby screened by OAE.
        Assert.Equal(1, CInt(row("inp_oae")))
        Assert.Equal(1, CInt(row("inp_not_screened")))
    End Sub

    <Fact>
    Public Sub ScreenerProfileCountsTheResultsPerScreener()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha")
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        AddTest(a, fac, InpatientStage.ToString(), "R", Teoae, Pass, New DateTime(2026, 3, 5))
        Dim rpt As New ScreenerProfileReport(ConnectionString)
        ' SetUpCriteria runs before the third test is written. That test is added afterward but is
        ' still part of the data winRun reads.
        rpt.SetUpCriteria(fac, Guid.Empty)

        ' A test of another type for the same ear and day.
        AddTest(a, fac, InpatientStage.ToString(), "L", "DAF0BBBB-FA1C-4398-9230-045D3CE59603", Pass, New DateTime(2026, 3, 5))

        ' Unlike the other reports, this condition starts with its own "where". The test_type
        ' filter keeps only the Teoae tests, so the third test drops out of the count.
        Dim ds As DataSet = rpt.winRun("where test_type in('DAF0BBBB-FA1C-4398-9230-045D3CE59601') AND " & AtFacility(fac), 1, Criteria(), Criteria())

        ' The two Teoae ears, left and right, give 2. The other type is not counted.
        Assert.Equal(2, CInt(ds.Tables("ScreenerProfile").Rows(0)("Test_result_count")))
    End Sub

    <Fact>
    Public Sub QuarterlyReportCountsEachQuarter()
        Dim fac As Guid = NewFacility()
        ' Born in month 2 and month 5 of the year the report starts from, so each baby lands in a
        ' different quarter.
        Classify(AddBaby(fac, "Alpha", born:=New DateTime(2026, 2, 1)), InpPass)
        Classify(AddBaby(fac, "Bravo", born:=New DateTime(2026, 5, 1)), InpPass)
        Dim rpt As New QuarterlyHospitalReport(ConnectionString)

        ' Quarters are counted from the start date given here, and the facility is passed as the
        ' group.
        Dim ds As DataSet = rpt.Generate(AtFacility(fac), New DateTime(2026, 1, 1), GROUP_BY_OPTION.NO_GROUP, fac, Criteria(), Criteria())

        Dim passed As DataRow = ds.Tables("InpatientPassed").Rows(0)
        ' Alpha fills quarter 1 and Bravo quarter 2. Quarter 3 has nobody born in it.
        Assert.Equal(1, CInt(passed("quart1_actual_count")))
        Assert.Equal(1, CInt(passed("quart2_actual_count")))
        Assert.Equal(0, CInt(passed("quart3_actual_count")))
    End Sub

    <Fact>
    Public Sub MilestonesSummaryCountsTheScreeningMilestone()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha")
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        AddBaby(fac, "Bravo")
        Dim rpt As New MilestonesSummary(ConnectionString)
        rpt.GroupBy = GROUP_BY_OPTION.NO_GROUP

        ' The facility is passed both as the first argument and inside the condition. The numbers
        ' 1, 3 and 6 go in as the caller's values.
        Dim ds As DataSet = rpt.Run(fac, "F", AtFacility(fac), 1, 3, 6, Criteria(), Criteria())

        Dim screening As DataRow = ds.Tables("Milestones").Rows(0)
        Assert.Equal(fac, CType(screening("Facility_ID"), Guid))
        ' Only a has a test, so one of the two babies met the screening milestone.
        Assert.Equal(1, CInt(screening("met")))
        Assert.Equal(2, CInt(screening("total")))
    End Sub

    <Fact>
    Public Sub CdcReportDataCountsTheBirthsAndLosses()
        Dim fac As Guid = NewFacility()
        ' Alpha and Bravo are born a day apart, both inside the date range passed to GetData.
        Dim a As Guid = AddBaby(fac, "Alpha", born:=New DateTime(2026, 3, 4))
        Dim b As Guid = AddBaby(fac, "Bravo", born:=New DateTime(2026, 3, 5))
        ' Born after the range ends, so Late is excluded from the births.
        AddBaby(fac, "Late", born:=New DateTime(2026, 9, 5))
        AddDisposition(a, "L", Sensorineural, Moderate, New DateTime(2026, 4, 10))
        AddDisposition(a, "R", Sensorineural, Moderate, New DateTime(2026, 4, 10))
        AddDisposition(b, "R", Sensorineural, "00DABBBB-FA1C-4398-9230-045D3CE59606", New DateTime(2026, 4, 10))

        Dim ds As dsCDC = New CDCReportDataGenerator(ConnectionString, 60).GetData(fac, New DateTime(2026, 1, 1), New DateTime(2026, 6, 30), "N"c, Guid.NewGuid(), "", "", False, Guid.Empty)

        ' Only the two babies born within the range count as births.
        Assert.Equal(2, CInt(Row(ds.Tables("procCDCDataForExport"), "report_item", "Total Occurrent Births")("N")))
        ' Two babies have losses, a in both ears and b in the right ear, and HLP1 has one row for
        ' each of them.
        Assert.Equal(2, ds.Tables("HLP1").Rows.Count)
        Dim types As DataTable = ds.Tables("Hearing_Loss_Type")
        Assert.Equal(2L, CLng(types.Select("Laterality = 'Bilateral'")(0)("SensMod")))
        ' the mild-to-moderate right ear counts with the moderate ones
        Assert.Equal(1L, CLng(types.Select("Laterality = 'Unilateral' and Ear = 'Right'")(0)("SensMod")))
        ' Demographics has 14 columns besides one extra.
        Assert.Equal(14, ds.Tables("Demographics").Columns.Count - 1)
    End Sub

    ' Each diagnosis count lists the babies it counts, as the CDC Report Data screen lists them: the
    ' not-passing babies by their diagnosis, a passed baby with a loss under its own count.
    <Fact>
    Public Sub CdcReportDataListsTheBabiesEachDiagnosisCounts()
        Dim fac As Guid = NewFacility()
        ' Three babies, each to be counted under a different diagnosis item below.
        Dim passed As Guid = AddBaby(fac, "Alpha"), loss As Guid = AddBaby(fac, "Bravo"), normal As Guid = AddBaby(fac, "Charlie")
        For Each b In {passed, loss, normal}
            AddTest(b, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
            ' Every baby gets the same inpatient test. Only passed is classified as passing, and
            ' the other two are referred.
            Classify(b, If(b = passed, InpPass, InpReferred))
        Next
        AddDisposition(passed, "L", Sensorineural, Moderate, New DateTime(2026, 5, 10))
        AddDisposition(loss, "L", Sensorineural, Moderate, New DateTime(2026, 5, 10))
        AddDisposition(normal, "L", Sensorineural, NoLoss, New DateTime(2026, 5, 10))
        Dim gen As New CDCReportDataGenerator(ConnectionString, 60)
        Dim ds As DataSet = gen.GetData(fac, New DateTime(2026, 1, 1), New DateTime(2026, 6, 30), "N"c, Guid.NewGuid(), "", "", False, Guid.Empty)
        ' Adds a filterexpression to each count row and the "categorized" table the expressions
        ' filter, the way the screen lists a count's babies.
        gen.AddBrowseableCountInfo(ds)

        For Each item In {Tuple.Create("Normal Hearing", normal), Tuple.Create("Hearing Loss", loss), Tuple.Create("Hearing Loss after Passing", passed)}
            Dim count As DataRow = Row(ds.Tables("procCDCDataForExport"), "report_item", item.Item1)
            ' The expression is split on '|'. The first part names a column of "categorized", the
            ' second is the low bound and the last is the high bound.
            Dim f() As String = count("filterexpression").ToString().Split("|"c)
            ' For an expression such as "c|3|5", the Select reads "[c] >= 3 AND [c] <= 5". The
            ' brackets allow column names with spaces.
            Dim listed As DataRow() = ds.Tables("categorized").Select("[" & f(0) & "] >= " & f(1) & " AND [" & f(0) & "] <= " & f(f.Length - 1))
            Assert.Equal(1, CInt(count("N")))
            ' Single asserts that the count's filter lists exactly one baby, and that it is the
            ' expected one.
            Assert.Equal(item.Item2, CType(listed.Single()("id"), Guid))
        Next
    End Sub

    ' Not Screened lists the baby it counts, and a count with no babies (Referred to Part C) reads 0.
    <Fact>
    Public Sub CdcReportDataListsTheBabyNotScreenedAndCountsNoneAsZero()
        Dim fac As Guid = NewFacility()
        Dim screened As Guid = AddBaby(fac, "Alpha"), unscreened As Guid = AddBaby(fac, "Bravo")
        ' Only the screened baby has a test, so the other is the one counted as not screened.
        AddTest(screened, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        Dim gen As New CDCReportDataGenerator(ConnectionString, 60)
        Dim ds As DataSet = gen.GetData(fac, New DateTime(2026, 1, 1), New DateTime(2026, 6, 30), "N"c, Guid.NewGuid(), "", "", False, Guid.Empty)
        gen.AddBrowseableCountInfo(ds)

        Dim count As DataRow = Row(ds.Tables("procCDCDataForExport"), "report_item", "Not Screened")
        Dim f() As String = count("filterexpression").ToString().Split("|"c)
        Assert.Equal(1, CInt(count("N")))
        ' This expression is matched with a single "=" on its first value rather than as a range.
        Assert.Equal(unscreened, CType(ds.Tables("categorized").Select("[" & f(0) & "] = " & f(1)).Single()("id"), Guid))
        ' No baby has an enrollment or referral here, and the item must still be present with 0.
        Assert.Equal(0, CInt(Row(ds.Tables("procCDCDataForExport"), "report_item", "Referred to Part C Early Intervention")("N")))
    End Sub

    ' Babies with a loss and an Early Intervention row Referred, Enrolled or Declined (and a Family
    ' Support row alike), and one with an Early Intervention Referral action alone: all four are referred
    ' to Part C, one enrolled, and one counted in the Demographics' Part C and non-Part C; a baby
    ' enrolled without a loss is counted apart (650, einohl), and not in the Demographics' Part C.
    <Fact>
    Public Sub CdcReportDataCountsPartCByTheEnrollmentStatus()
        Dim fac As Guid = NewFacility()
        ' The three status codes go on Early Intervention rows, and Nothing marks the baby that
        ' gets only a referral action.
        For Each status In {"1EAF4ACF-A618-5EB6-86BB-A8521D8038F6", "45FA4B66-5857-5FE9-B85A-19527D7C850E", "29573DC3-3A56-52E7-80E1-7589731BBE16", Nothing}
            Dim b As Guid = AddBaby(fac, "Alpha")
            AddDisposition(b, "L", Sensorineural, Moderate, New DateTime(2026, 4, 10))
            If status Is Nothing Then
                ' This action carries a type but no status, unlike the actions in the NeedDx
                ' tests.
                Exec("insert into Recommended_Action (id, baby_id, type, date_recommended) values (@p0, @p1, '00C0BBBB-FA1C-4398-9230-045D3CE59602', NOW())", Guid.NewGuid(), b)
            Else
                Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, 'C3F9A070-C8F9-5F92-914F-8FF7DD619865', @p3)",
                     Guid.NewGuid(), b, New DateTime(2026, 5, 1), status)
                Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, '0FEA2B0F-D42A-5D71-9A20-2C11CCA0905A', @p3)",
                     Guid.NewGuid(), b, New DateTime(2026, 5, 1), status)
            End If
        Next
        ' A fifth baby is enrolled with the status shown as "Enrolled" elsewhere, but it has no
        ' disposition and so no loss.
        Exec("insert into Enrollment (id, baby_id, date_enrolled, service, status) values (@p0, @p1, @p2, 'C3F9A070-C8F9-5F92-914F-8FF7DD619865', '45FA4B66-5857-5FE9-B85A-19527D7C850E')",
             Guid.NewGuid(), AddBaby(fac, "Bravo"), New DateTime(2026, 5, 1))

        Dim ds As dsCDC = New CDCReportDataGenerator(ConnectionString, 60).GetData(fac, New DateTime(2026, 1, 1), New DateTime(2026, 6, 30), "N"c, Guid.NewGuid(), "", "", False, Guid.Empty)
        Dim counts As DataTable = ds.Tables("procCDCDataForExport")

        ' All four babies with a loss count as referred, the enrolled, declined and action-only
        ' ones alike.
        Assert.Equal(4, CInt(Row(counts, "report_item", "Referred to Part C Early Intervention")("N")))
        Assert.Equal(1, CInt(Row(counts, "report_item", "Enrolled in Part C Early Intervention")("N")))
        ' The item is found by its section rather than its label. The one match is the baby
        ' enrolled without a loss.
        Assert.Equal(1, CInt(Row(counts, "report_section", "650")("N")))
        Assert.Equal(1L, ds.Demographics(0).PartC_EI_Before_6Mo)
        Assert.Equal(1L, ds.Demographics(0).NonPartC_EI_Before_6Mo)
    End Sub

    ' ---- user-defined, individual, lists ------------------------------------------------------

    <Fact>
    Public Sub UserDefinedReportGivesTheChosenColumns()
        Dim fac As Guid = NewFacility()
        AddBaby(fac, "Bravo")
        AddBaby(fac, "Alpha")
        Dim gen As New UserDefinedReportGenerator(ConnectionString)

        ' The element list "1,5" picks the columns, with sort directions "ASC,ASC". The order
        ' "col1 ASC" sorts on the first chosen column, the last name.
        Dim t As DataTable = gen.GenerateReport(New UserDefinedReportGenerationRequest(AtFacility(fac), "col1 ASC", "1,5", "ASC,ASC"))

        ' Column captions come from the elements, not from the underlying field names.
        Assert.Equal({"Last Name", "Gender"}, t.Columns.Cast(Of DataColumn).Select(Function(col) col.ColumnName).ToArray())
        ' Bravo was added first, yet Alpha leads because of the ascending sort on last name.
        Assert.Equal({"Alpha", "Bravo"}, t.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray())
        ' the Baby parent element offers its eight columns
        Assert.Equal(8, gen.GetUserDefinedReportElements(1).Select("", "", DataViewRowState.CurrentRows).Length)
    End Sub

    ' A saved user-defined report opens with its advanced conditions, the "advCriteria" table the
    ' launchers add to the report's XML.
    <Fact>
    Public Sub UserDefinedReportOpensWithItsConditions()
        ' The condition's name is enough to identify it after the round trip.
        Dim girls As New FilterCondition
        girls.Name = "Girls"
        Dim udr As New DSUserDefinedReport
        udr.ReportOptions.AddReportOptionsRow("Title", "Girls")
        Dim adv As DataTable = udr.Tables.Add("advCriteria")
        adv.Columns.Add("Name") : adv.Columns.Add("Condition")
        ' The condition is stored as its serialized text in the "Condition" column. It is turned
        ' back into a FilterCondition with Deserialize after loading.
        adv.Rows.Add("Girls", girls.Serialize())
        Dim gen As New UserDefinedReportGenerator(ConnectionString)
        Dim user As Guid = Guid.NewGuid(), fac As Guid = NewFacility()

        ' The report XML is saved for a new user id at this test's facility, and the value SaveUDR
        ' returns is passed straight to LoadUDR to load it again.
        Dim loaded As DataSet = gen.LoadUDR(user, fac, gen.SaveUDR(user, fac, Guid.Empty, udr.GetXml(), "Girls"))

        ' The advCriteria table survives the save and load, and its condition deserializes back
        ' with its name.
        Assert.Equal("Girls", FilterCondition.Deserialize(loaded.Tables("advCriteria").Rows(0)("Condition").ToString()).Name)
    End Sub

    ' A saved report whose title and condition are written with accented letters opens with them.
    <Fact>
    Public Sub UserDefinedReportKeepsItsAccentedTitleAndConditions()
        ' Accented letters appear in both the title and the condition name, so both paths through
        ' the saved XML are checked.
        Dim ninos As New FilterCondition
        ninos.Name = "Niños de Müller"
        Dim udr As New DSUserDefinedReport
        udr.ReportOptions.AddReportOptionsRow("Title", "Niños de Müller")
        Dim adv As DataTable = udr.Tables.Add("advCriteria")
        adv.Columns.Add("Name") : adv.Columns.Add("Condition")
        adv.Rows.Add(ninos.Name, ninos.Serialize())
        Dim gen As New UserDefinedReportGenerator(ConnectionString)
        Dim user As Guid = Guid.NewGuid(), fac As Guid = NewFacility()

        ' The title and the condition pass through GetXml, SaveUDR and LoadUDR.
        Dim loaded As DSUserDefinedReport = gen.LoadUDR(user, fac, gen.SaveUDR(user, fac, Guid.Empty, udr.GetXml(), "Niños de Müller"))

        ' The title comes back in the option_value column of ReportOptions unchanged, accents
        ' included.
        Assert.Equal("Niños de Müller", loaded.ReportOptions.Rows(0)("option_value"))
        Assert.Equal("Niños de Müller", FilterCondition.Deserialize(loaded.Tables("advCriteria").Rows(0)("Condition").ToString()).Name)
    End Sub

    <Fact>
    Public Sub IndividualDxReportGathersTheBabysRecord()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha")
        Classify(a, InpPass)
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 3, 5))
        AddDisposition(a, "L", Sensorineural, Moderate, New DateTime(2026, 5, 10))

        ' One baby's record is gathered for the given facility. The Guid.Empty and False arguments
        ' are passed as-is.
        Dim ds As DataSet = ReportCommon.IndividualDxReport(a, fac, ConnectionString, Guid.Empty, False)

        Assert.Equal(a, CType(ds.Tables("BabyInfo").Rows(0)("baby_id"), Guid))
        ' Because AddTest also wrote the most conclusive result row, the inpatient result appears
        ' with its "Pass" description.
        Assert.Equal("Pass", ds.Tables("InpResult").Rows(0)("test_result_desc"))
        Assert.Equal("Sensorineural", ds.Tables("HearingLossResult").Rows(0)("Disposition_Type"))
        ' The classification code comes back under its label.
        Assert.Equal("Inpatient Pass", ds.Tables("Classifications").Rows(0)("label"))
    End Sub

    ' A diagnostic ABR's click level (its measurement of type "W", as the Dx entries save it) is its Wave V.
    <Fact>
    Public Sub IndividualDxReportShowsTheAbrWaveV()
        Dim fac As Guid = NewFacility()
        Dim a As Guid = AddBaby(fac, "Alpha")
        ' The ABR test is written at the outpatient stage without a most conclusive result. Its id
        ' is kept to hang the measurement on.
        Dim abr As Guid = AddTest(a, fac, OutpatientStage, "L", "DAF0BBBB-FA1C-4398-9230-045D3CE59604", Pass, New DateTime(2026, 4, 5), False)
        ' The measurement of type "W" carries db_level 35, which the report should show as the
        ' Wave V.
        Exec("insert into Frequency_Measurement (id, test_id, frequency, db_level, frequency_type) values (@p0, @p1, -999, 35, 'W')", Guid.NewGuid(), abr)

        Dim ds As DataSet = ReportCommon.IndividualDxReport(a, fac, ConnectionString, Guid.Empty, False)

        ' Compared as text because the column's type is not pinned here.
        Assert.Equal("35", ds.Tables("DxABRResult").Rows(0)("description_waveV").ToString())
    End Sub

    <Fact>
    Public Sub ReportListsOfferTheReportsAndChoices()
        ' The complete list comes back as several tables of report titles.
        Dim list As DataSet = ReportCommon.GetReportCompleteList(ConnectionString)
        ' Exactly five tables, with Inpatient Screening first in the first table and CDC Report
        ' Data in the third.
        Assert.Equal(5, list.Tables.Count)
        Assert.Equal("Inpatient Screening", list.Tables(0).Rows(0)("Report_Title"))
        Assert.Contains(list.Tables(2).Rows.Cast(Of DataRow), Function(r) r("Report_Title").ToString() = "CDC Report Data")

        ' getReportDDL needs ProtocolID set before the call, which the With block does.
        Dim ddl As DataSet = New InpatientScreeningReport(ConnectionString) With {.ProtocolID = Default2Stage}.getReportDDL()
        ' The birth facility choices include "Main Facility", which exists apart from the test's
        ' own facilities.
        Assert.Contains(ddl.Tables("birth_facility").Rows.Cast(Of DataRow), Function(r) r("party_name").ToString() = "Main Facility")
        Assert.Contains(ddl.Tables("nursery").Rows.Cast(Of DataRow), Function(r) r("description").ToString() = "NICU")
        Assert.Equal("Inpatient Pass", ddl.Tables("status").Rows(0)("label"))
    End Sub

    ' ---- the filter builders' fragments -------------------------------------------------------

    Private Shared Function Filter(name As String, valueName As String, type As FilterType, op As String, Optional v1 As Object = Nothing, Optional v2 As Object = Nothing) As String
        ' Builds a launcher filter element, sets its operator and values, and returns the SQL
        ' fragment it produces. Choice filters here pass their value in v2 with v1 left Nothing,
        ' string filters use v1, and Between uses both.
        Dim fe As New FilterElement(name, valueName, type)
        fe.OperatorValue = op
        fe.Value1 = v1
        fe.Value2 = v2
        Return fe.SQL(Nothing)
    End Function

    Private Shared Function Selected(fac As Guid, fragment As String) As List(Of Guid)
        ' Each fragment is ANDed onto the facility condition and run through the inpatient report,
        ' so only this test's babies can match.
        Dim ds As DataSet = New InpatientScreeningReport(ConnectionString).winRun(AtFacility(fac) & " AND " & fragment, "N", False, "", "F", "", Criteria(), Criteria())
        Return Ids(ds.Tables("BabyInfo"))
    End Function

    <Fact>
    Public Sub FilterFragmentsSelectTheMatchingBabies()
        Dim fac As Guid = NewFacility()
        ' a is a boy born in month 1, and b is a girl born in month 2.
        Dim a As Guid = AddBaby(fac, "Alpha", "M"c, New DateTime(2026, 1, 10)), b As Guid = AddBaby(fac, "Bravo", "F"c, New DateTime(2026, 2, 10))
        Dim set1 As Guid = Guid.NewGuid()
        Exec("insert into Risk_Indicators (id, baby_id) values (@p0, @p1)", set1, a)
        Exec("insert into Risk_Indicator_Result (indicators_id, indicator_id, result) values (@p0, 'A0C0BBB1-FA1C-4398-9230-045D3CE59602', 'Y')", set1)
        ' b's note is stored as a property on its baby record. The notes filter finds it through
        ' vwBabyNotes.
        Exec("insert into Property (id, obj_id, obj_type, property_name, value, date_created) values (@p0, @p1, '12121212-FA1C-4398-9230-045D3CE59602', 'Note', 'call back in May', NOW())", Guid.NewGuid(), b)
        Classify(a, InpPass)
        AddTest(a, fac, InpatientStage.ToString(), "L", Teoae, Pass, New DateTime(2026, 1, 11))

        ' Only a has a risk indicator set.
        Assert.Equal({a}, Selected(fac, Filter("Risk Indicator", "", FilterType.Choice, "Is Not Null")).ToArray())
        Assert.Equal({a}, Selected(fac, Filter("Risk Indicator", "", FilterType.Choice, "=", Nothing, "A0C0BBB1-FA1C-4398-9230-045D3CE59602")).ToArray())
        ' "Like" with "back in" matches b's note "call back in May" as a substring.
        Assert.Equal({b}, Selected(fac, Filter("Baby Notes", "vwBabyNotes.value", FilterType.String, "Like", "back in")).ToArray())
        Assert.Equal({b}, Selected(fac, Filter("Gender", "dbo.vwBabyFullForFacility.gender", FilterType.Choice, "=", Nothing, "F")).ToArray())
        ' a was tested the day after its birth, inside the month-1 range. b has no test.
        Assert.Equal({a}, Selected(fac, Filter("Inpatient Screening Date", "vwBabyScreenedAtFacilityOrGroup.stage1_l_testdate", FilterType.Date, "Between", New DateTime(2026, 1, 1), New DateTime(2026, 1, 31))).ToArray())
        ' The value column is taken from the launcher's own inpatient result element rather than
        ' spelled out here.
        Assert.Equal({a}, Selected(fac, Filter("Inpatient Result", ReportFilterElement.inp_result_element(ConnectionString).ValueName, FilterType.Choice, "=", Nothing, InpPass)).ToArray())
        ' a's inpatient test is TEOAE, so the function returns 'OAE' for a only.
        Assert.Equal({a}, Selected(fac, "dbo.funcIsBabyTestOAEABR(dbo.vwBabyFullForFacility.id, '" & InpatientStage.ToString() & "')='OAE'").ToArray())
        ' Only b matches, through its note. b is not referred, and weight 3200 is not negative.
        ' The parentheses keep the OR group inside the facility condition, because AND binds
        ' tighter than OR and would otherwise let other facilities' babies in.
        Assert.Equal({b}, Selected(fac, "(vwBabyFullForFacility.id in (select baby_id from baby_classification where classf_code in ('" & InpReferred & "')) OR dbo.vwBabyFullForFacility.weight < 0 OR " &
                                        Filter("Baby Notes", "vwBabyNotes.value", FilterType.String, "Is Not Null") & ")").ToArray())
    End Sub
End Class
