Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' Screening, diagnostics, hearing disposition, recommended actions and risk assessment, through the
' 003 classes the clients call (EventTestFreq, MostConclusiveResults, BabyTransitions,
' HearingDisposition, RecomAction, RiskIndicators), and the protocol engine's rules: most
' conclusive results per ear and the transitions they enable.
Public Class DbScreeningTests
    ''' <summary>
    ''' Fixed ids of seeded rows that the tests read but never create. The codes from InpatientPass
    ''' onward are classification and transition codes that the asserts compare against.
    ''' </summary>
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Shared ReadOnly FullyAutomated As New Guid("ABABABAB-FA1C-4398-9230-045D31321777")
    Private Shared ReadOnly NeedInpatientScreening As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly IncompleteInpatient As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59670")
    Private Shared ReadOnly NeedOutpatientAppointment As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59650")
    Private Shared ReadOnly PassedScreening As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59659")
    Private Shared ReadOnly InpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643")
    Private Shared ReadOnly OutpatientStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652")
    Private Shared ReadOnly PreDiagnosisStage As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59655")
    Private Shared ReadOnly InProgress As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
    Private Shared ReadOnly Complete As New Guid("EE00BBBB-FA1C-4398-9230-045D3CE59604")
    Private Shared ReadOnly TEOAE As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59601")
    Private Shared ReadOnly AABR As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59603")
    Private Shared ReadOnly BehavioralConventional As New Guid("DAF0BBBB-FA1C-4398-9230-045D3CE59606")
    Private Shared ReadOnly Pass As New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59601")
    Private Shared ReadOnly Refer As New Guid("FAD0BBBB-FA1C-4398-9230-045D3CE59602")
    Private Shared ReadOnly InpatientPass As New Guid("A1D54BAB-E500-0000-0000-00000000001A")
    Private Shared ReadOnly OutpatientRefer As New Guid("A1D54BAB-E500-0000-0000-000000000062")
    Private Shared ReadOnly ReferOnInpatientScreening As New Guid("BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59204")
    Private Shared ReadOnly PassedInpatientScreening As New Guid("BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59201")

    ' A baby added the way the baby screen adds one, waiting for inpatient screening.
    Private Shared Function AddBaby(Optional protocol As Guid = Nothing, Optional weight As Short = 3200) As Guid
        ' An Optional Guid cannot default to Default2Stage, so Nothing, which is Guid.Empty for a
        ' structure, stands for "use Default2Stage". Weight defaults to 3200, and the auto-fill
        ' test passes 1200.
        If protocol = Guid.Empty Then protocol = Default2Stage
        Dim bd As New babyDetail(ConnectionString, "admin", 60)
        Dim id As Guid = bd.GetNextGuid()
        Dim fresh As String = Guid.NewGuid().ToString("N")
        ' Babies here get an "S" name prefix and fresh name and medical id slices from one Guid.
        bd.BabyDetailInsert(id, "S" & fresh.Substring(0, 10), "Ann", "", "M" & fresh.Substring(10, 10), NeedInpatientScreening,
                            MainFacility, Guid.Empty, -1, "", "N"c, "N"c, 38, "", weight, "N"c, -1, MainFacility,
                            New DateTime(2026, 3, 4, 10, 0, 0), "N"c, "", "", "", "F"c, "admin",
                            protocol, InpatientStage, InProgress, DateTime.Now)
        Return id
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

    ' Inpatient screening results entered as the screening form enters them: a test per (ear, type,
    ' result) triple of one event, then saved. Returns the test ids.
    Private Shared Function EnterScreening(baby As Guid, ParamArray tests() As Object) As List(Of Guid)
        ' The ParamArray is read in triples of ear, test type and result. For example, ("L",
        ' TEOAE, Pass, "R", TEOAE, Refer) makes two tests of one event and returns their ids in
        ' that order.
        Return EnterScreeningAt(baby, InpatientStage, tests)
    End Function

    ''' <summary>
    ''' A plain array instead of a ParamArray lets the caller name the stage; the outpatient test
    ''' passes an array literal.
    ''' </summary>
    Private Shared Function EnterScreeningAt(baby As Guid, stage As Guid, tests() As Object) As List(Of Guid)
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "S")
        ' Every test of one call shares this event id.
        Dim eventId As Guid = etf.GetNextGuid()
        ' Test i gets testTime plus i seconds, with i = 0, 3, 6, … So triples are timed 0, 3, 6
        ' seconds apart in the order given, and later triples are later tests.
        Dim testTime As DateTime = DateTime.Now.AddMinutes(-5)
        Dim ids As New List(Of Guid)
        ' A tests array whose length is not a multiple of three indexes past its end and throws.
        For i As Integer = 0 To tests.Length - 1 Step 3
            Dim testId As Guid
            ' The ear is taken from tests(i), the type from tests(i + 1) and the result from
            ' tests(i + 2). Guid.Empty means no screener.
            Assert.True(etf.insertEventTest(eventId, MainFacility, "Main Facility", stage, "", Guid.Empty, "S", "Screening",
                                            testId, CType(tests(i + 1), Guid), "", Guid.Empty, "", CStr(tests(i)), "", CType(tests(i + 2), Guid), "",
                                            "N", "", "", "", "", "", -1, "", -1, "", testTime.AddSeconds(i), "admin", " "c), etf.GetErrorMessages())
            ids.Add(testId)
        Next
        ' One save writes the event and all its tests together.
        Assert.True(etf.SaveData(), etf.GetErrorMessages())
        Return ids
    End Function

    Private Shared Function NewMCRs() As MostConclusiveResults
        ' Settings are loaded before they are handed to MostConclusiveResults. Each call builds a
        ' new instance, so no state carries over between uses.
        Dim settings As New Settings(ConnectionString, "admin", 60)
        settings.LoadData()
        Return New MostConclusiveResults(ConnectionString, MainFacility, settings, "admin", 60)
    End Function

    ' What the client does after a screening entry: most conclusive results, then the automatic
    ' transitions, then the classifications.
    Private Shared Function Recompute(baby As Guid, protocol As Guid) As BabyTransitions
        ' The steps run in the order the client uses: results, then automatic transitions, then
        ' classifications. The state given to SetCurrentBaby is read from the Baby row at that
        ' moment. A second Recompute therefore starts where the first left the baby, for example
        ' IncompleteInpatient after one ear.
        Dim msg As String = ""
        Assert.True(NewMCRs().GenerateMCRsForBaby(baby, msg), msg)
        Dim pe As New BabyTransitions(ConnectionString, "admin", 60)
        Assert.True(pe.SetCurrentBaby(baby, CType(Scalar("select baby_state from Baby where id = @p0", baby), Guid), InProgress), pe.Messages)
        ' TakeAutoTransitions returns nothing, so failures are found through ErrorsExist.
        pe.TakeAutoTransitions()
        Assert.False(pe.ErrorsExist, pe.Messages)
        pe.UpdateBabyClassifications(baby, protocol)
        Return pe
    End Function

    ' The test chosen as most conclusive for the baby's inpatient stage and an ear ("B" for the head).
    Private Shared Function McrTest(baby As Guid, ear As String) As Object
        ' Only the current row (date_obsoleted is null) is read. An ear with no result gives
        ' Nothing, which the one-ear test checks with Assert.Null.
        Return Scalar("select test_id from Most_Conclusive_Result where baby_id = @p0 and for_stage_code = @p1 and for_ear = @p2 and date_obsoleted is null",
                      baby, InpatientStage, ear)
    End Function

    Private Shared Function State(baby As Guid) As Guid
        ' This reads the state as stored, not as any BabyTransitions instance holds it.
        Return CType(Scalar("select baby_state from Baby where id = @p0", baby), Guid)
    End Function

    <Fact>
    Public Sub PassInBothEarsGivesPassResultsAndPassedScreening()
        Dim baby As Guid = AddBaby()
        Dim tests As List(Of Guid) = EnterScreening(baby, "L", TEOAE, Pass, "R", TEOAE, Pass)
        Dim pe As BabyTransitions = Recompute(baby, Default2Stage)

        ' tests(0) is the left ear's test and tests(1) the right ear's.
        Assert.Equal(tests(0), McrTest(baby, "L"))
        Assert.Equal(tests(1), McrTest(baby, "R"))
        ' The right ear's choice is also copied into the computed-data row.
        Assert.Equal(tests(1), Scalar("select stage1_R_test_id from Baby_Computed_Data where baby_id = @p0", baby))
        Assert.Equal(PassedScreening, State(baby))
        ' The stored state and the engine's current state must agree.
        Assert.Equal(PassedScreening, pe.GetCurrentBabyState())
        Dim history As DataTable = pe.CurrentDataSet.Tables("State_History")
        Assert.Contains(history.Rows.Cast(Of DataRow), Function(r) r("ToStateDesc").ToString() = "Passed Screening")
        ' Exactly one InpatientPass classification is recorded.
        Assert.Equal(1, CInt(Scalar("select count(*) from Baby_Classification where baby_id = @p0 and classf_code = @p1", baby, InpatientPass)))
    End Sub

    <Fact>
    Public Sub OneEarMovesToIncompleteAndTheOtherEarsPassCompletesIt()
        Dim baby As Guid = AddBaby()
        EnterScreening(baby, "R", TEOAE, Pass)
        Recompute(baby, Default2Stage)
        ' After the right ear only, the baby waits as IncompleteInpatient, and the left ear has no
        ' result.
        Assert.Equal(IncompleteInpatient, State(baby))
        Assert.Null(McrTest(baby, "L"))

        ' The second ear comes in a second event, and the Recompute that follows completes the
        ' screening.
        EnterScreening(baby, "L", TEOAE, Pass)
        Recompute(baby, Default2Stage)
        Assert.Equal(PassedScreening, State(baby))
    End Sub

    ' A stored test without a date keeps its event, and a dated test entered after it is tied to an
    ' event, when the baby's tests are saved.
    <Fact>
    Public Sub AnUndatedTestKeepsItsEventAndADatedTestSavedAfterItGetsOne()
        Dim baby As Guid = AddBaby()
        Dim ev As Guid = Guid.NewGuid(), undated As Guid = Guid.NewGuid()
        ' The event is written directly a day back with Complete status, outside EventTestFreq.
        Scalar("insert into Event (id, baby_id, facility_id, event_status_code, stage_code, event_date, event_type, change_datetime) values (@p0, @p1, @p2, @p3, @p4, @p5, 'S', @p5)",
               ev, baby, MainFacility, Complete, InpatientStage, DateTime.Now.AddDays(-1))
        ' The Test row is given no test date, which is what makes it "undated".
        Scalar("insert into Test (ID, event_id, test_type, ear, result, test_invalid, change_datetime) values (@p0, @p1, @p2, 'L', @p3, 'N', @p4)",
               undated, ev, TEOAE, Pass, DateTime.Now.AddDays(-1))
        Dim dated As Guid = EnterScreening(baby, "R", TEOAE, Pass)(0)

        ' The undated test must still point at the event it was inserted with.
        Assert.Equal(1, CInt(Scalar("select count(*) from Test where ID = @p0 and event_id = @p1", undated, ev)))
        Assert.Equal(1, CInt(Scalar("select count(*) from Test t join Event e on e.id = t.event_id where t.ID = @p0", dated)))
    End Sub

    <Fact>
    Public Sub ReferInAutomatedPassProtocolIsOnlySuggested()
        Dim baby As Guid = AddBaby()
        ' The left ear passes and the right ear refers under Default2Stage.
        Dim tests As List(Of Guid) = EnterScreening(baby, "L", TEOAE, Pass, "R", TEOAE, Refer)
        Dim pe As BabyTransitions = Recompute(baby, Default2Stage)

        ' No automatic move happens: the state is unchanged and no auto transition qualifies.
        Assert.Equal(NeedInpatientScreening, State(baby))
        Assert.Equal(0, CInt(pe.QualifiedAutoTransitionsCount))
        Dim actions = pe.CurrentDataSet.Tables("Possible_Transitions").Rows.Cast(Of DataRow)
        ' Single requires exactly one refer transition among the possible ones, and it must be
        ' marked Suggested "Yes".
        Dim suggested As DataRow = actions.Single(Function(r) CType(r("code"), Guid) = ReferOnInpatientScreening)
        Assert.Equal("Yes", suggested("Suggested").ToString())
        ' Tracking Options' Suggested Actions leave out a pass the results deny; the whole list keeps it.
        Assert.DoesNotContain(actions, Function(r) CType(r("code"), Guid) = PassedInpatientScreening)
        Assert.Contains(pe.AllTransitionsFromState(NeedInpatientScreening, Default2Stage).Rows.Cast(Of DataRow),
                        Function(r) CType(r("code"), Guid) = PassedInpatientScreening)
        ' The head result is the worse ear.
        Assert.Equal(tests(1), McrTest(baby, "B"))
    End Sub

    <Fact>
    Public Sub ReferInFullyAutomatedProtocolMovesToNeedOutpatientAppointment()
        Dim baby As Guid = AddBaby(FullyAutomated)
        EnterScreening(baby, "L", TEOAE, Refer, "R", TEOAE, Pass)
        Recompute(baby, FullyAutomated)
        ' The same left-refer, right-pass pair moves the baby automatically under FullyAutomated.
        Assert.Equal(NeedOutpatientAppointment, State(baby))
    End Sub

    ' A stage has one current classification: Refer, then Pass in both ears, leaves Inpatient Pass alone.
    <Fact>
    Public Sub ReferThenPassLeavesOneInpatientClassification()
        Dim baby As Guid = AddBaby()
        EnterScreening(baby, "L", TEOAE, Refer, "R", TEOAE, Refer)
        Recompute(baby, Default2Stage)
        EnterScreening(baby, "L", TEOAE, Pass, "R", TEOAE, Pass)
        Recompute(baby, Default2Stage)
        ' Two events, Refer then Pass, leave a single classification row, and it is InpatientPass.
        Assert.Equal(1, CInt(Scalar("select count(*) from Baby_Classification where baby_id = @p0", baby)))
        Assert.Equal(InpatientPass, Scalar("select classf_code from Baby_Classification where baby_id = @p0", baby))
    End Sub

    <Fact>
    Public Sub OutpatientReferGivesTheOutpatientClassification()
        Dim baby As Guid = AddBaby(FullyAutomated)
        EnterScreening(baby, "L", TEOAE, Refer, "R", TEOAE, Refer)
        Recompute(baby, FullyAutomated)
        ' Outpatient AABR results follow the inpatient refer; the classification is looked up
        ' through its stage link.
        EnterScreeningAt(baby, OutpatientStage, {"L", AABR, Refer, "R", AABR, Pass})
        Recompute(baby, FullyAutomated)
        Assert.Equal(OutpatientRefer, Scalar("select c.classf_code from Baby_Classification c join Classification_Is_For_Stage s on s.classf_code = c.classf_code where c.baby_id = @p0 and s.stage_code = @p1", baby, OutpatientStage))
    End Sub

    <Fact>
    Public Sub AabrResultOutranksOaeResultOfTheSameEar()
        Dim baby As Guid = AddBaby()
        ' Three tests: right-ear TEOAE Pass, right-ear AABR Refer, left-ear TEOAE Pass.
        Dim tests As List(Of Guid) = EnterScreening(baby, "R", TEOAE, Pass, "R", AABR, Refer, "L", TEOAE, Pass)
        Recompute(baby, Default2Stage)
        ' The right ear's result is the AABR refer, although the OAE pass was entered three
        ' seconds earlier.
        Assert.Equal(tests(1), McrTest(baby, "R"))
        Assert.Equal(NeedInpatientScreening, State(baby))
    End Sub

    <Fact>
    Public Sub ManualTransitionMovesBabyAndRecordsTrackingStatus()
        Dim baby As Guid = AddBaby()
        Dim pe As New BabyTransitions(ConnectionString, "admin", 60)
        Assert.True(pe.SetCurrentBaby(baby, NeedInpatientScreening, InProgress), pe.Messages)
        Dim missed As New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE596A5")
        ' The manual transition code and its reason text move the baby to
        ' NeedOutpatientAppointment.
        pe.TakeManualTransition(missed, "missed before discharge", False, "", "", "", New DateTime(1900, 1, 1))
        Assert.Equal(NeedOutpatientAppointment, State(baby))
        Dim refused As New Guid("AD105D1A-B10F-ACE0-0000-000000000002")
        ' The status changes from InProgress to refused on the current baby.
        pe.UpdateBabyTrackingStatus(InProgress, refused, New DateTime(1900, 1, 1))
        Assert.Equal(refused, CType(Scalar("select tracking_status from Baby where id = @p0", baby), Guid))
        ' The baby is set again with its new state and status so that the tracking history is
        ' reloaded.
        Assert.True(pe.SetCurrentBaby(baby, NeedOutpatientAppointment, refused), pe.Messages)
        Dim statusHistory As DataTable = pe.CurrentDataSet.Tables("Tracking_Status_History")
        Assert.Contains(statusHistory.Rows.Cast(Of DataRow), Function(r) r("ToStatusDesc").ToString() = "Refused")
        ' The way back leads to the state the baby came from.
        Dim back As DataTable = pe.GetErrorCorrectionTransitions().Tables(0)
        ' Single requires exactly one error-correction transition, and it leads back to
        ' NeedInpatientScreening.
        Assert.Equal(NeedInpatientScreening, CType(back.Rows.Cast(Of DataRow).Single()("to_state_code"), Guid))
    End Sub

    ' Tracking Options' Reset & Clear: the history goes to a note and the baby back to its protocol's first folder.
    <Fact>
    Public Sub ResetTrackingPutsTheBabyBackInTheStartingState()
        Dim baby As Guid = AddBaby()
        ' With Persist Security Info=True, SqlConnection keeps the password in its
        ' ConnectionString after opening. Only this test builds BabyTransitions that way.
        Dim pe As New BabyTransitions(ConnectionString & ";Persist Security Info=True", "admin", 60)
        Assert.True(pe.SetCurrentBaby(baby, NeedInpatientScreening, InProgress), pe.Messages)
        pe.TakeManualTransition(New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE596A5"), "missed", False, "", "", "", New DateTime(1900, 1, 1))
        Assert.Equal(NeedOutpatientAppointment, State(baby))
        ' The history is written to a note before it is deleted, so the note still has the states
        ' to record.
        pe.ConvertTrackingStatusToNote(baby)
        pe.DeleteTrackingHistory(baby)
        Assert.Equal(NeedInpatientScreening, State(baby))
        Assert.Equal(0, CInt(Scalar("select count(*) from State_History_Record where baby_id = @p0", baby)))
        ' The note holds the name of the state the baby had reached.
        Assert.Contains("Need Outpatient Appointment", CStr(Scalar("select value from Property where obj_id = @p0 and property_name = 'Tracking History'", baby)))
    End Sub

    <Fact>
    Public Sub DiagnosticTestKeepsItsFrequencies()
        Dim baby As Guid = AddBaby()
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        ' The "D" load scopes the set to diagnostic events.
        etf.getFreshEventTestFreqDataSet(baby, "D")
        Dim testId As Guid
        Assert.True(etf.insertEventTest(etf.GetNextGuid(), MainFacility, "Main Facility", PreDiagnosisStage, "Pre-Diagnosis", Guid.Empty, "D", "Diagnostic",
                                        testId, BehavioralConventional, "", Guid.Empty, "", "R", "", Refer, "",
                                        "N", "", "", "", "A", "", -1, "", -1, "", DateTime.Now, "admin", " "c), etf.GetErrorMessages())
        ' The final Boolean becomes the masked flag, read back as "N" or "Y".
        Assert.True(etf.insertFrequencyMeasurement(testId, 500, "T", 40, Guid.Empty, False), etf.GetErrorMessages())
        Assert.True(etf.insertFrequencyMeasurement(testId, 2000, "T", 65, Guid.Empty, True), etf.GetErrorMessages())
        Assert.True(etf.SaveData(), etf.GetErrorMessages())

        ' A fresh instance reads back what was saved instead of the in-memory set.
        Dim ds As DataSet = New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "D")
        Dim test As DataRow = ds.Tables("procTestListForBaby").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Behavioral - Conventional", test("test_type_desc").ToString())
        ' Ordering by frequency puts 2000 second, so freqs(1) is the masked 65 measurement.
        Dim freqs As List(Of DataRow) = ds.Tables("procFrequencyMeasurementListForBaby").Rows.Cast(Of DataRow).OrderBy(Function(r) CInt(r("frequency"))).ToList()
        Assert.Equal(2, freqs.Count)
        Assert.Equal(65, CInt(freqs(1)("db_level")))
        Assert.Equal("Y", freqs(1)("masked").ToString())
        ' The diagnostic test does not appear in the baby's screening ("S") list.
        Assert.Equal(0, New EventTestFreq(ConnectionString, "admin", 60).getFreshEventTestFreqDataSet(baby, "S").Tables("procTestListForBaby").Rows.Count)
    End Sub

    <Fact>
    Public Sub HearingDispositionIsRecordedAndSelectedForTheEar()
        Dim baby As Guid = AddBaby()
        Dim sensorineural As New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59605")
        Dim moderate As New Guid("00DABBBB-FA1C-4398-9230-045D3CE59602")
        Dim hd As New HearingDisposition(ConnectionString, "admin", 60)
        Dim id As Guid = hd.CreateHearingDisposition("baby_id", baby, "confirmed", "Y", "ear", "L", "disposition_type", sensorineural,
                                                     "degree_of_loss", moderate, "configuration_of_loss", Guid.Empty,
                                                     "date_confirmed", DateTime.Today, "date_evaluated", DateTime.Today)
        ' A Guid.Empty id would mean the disposition was not created.
        Assert.NotEqual(Guid.Empty, id)

        Dim row As DataRow = hd.HearingDispositionHistory(baby).Tables("Hearing_Disposition").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Sensorineural", row("Disposition_Type_description").ToString())
        Assert.Equal("Moderate", row("Degree_of_Loss_description").ToString())

        Dim mc As MostConclusiveResults = NewMCRs()
        ' SetCurrentBaby must come before UpdateHearingDispositionMCRs.
        Assert.True(mc.SetCurrentBaby(baby))
        Assert.True(mc.UpdateHearingDispositionMCRs(baby))
        Assert.Equal(id, mc.SelectedDispositionLeftID)
        ' The left-ear selection is stored as well as held by the instance.
        Assert.Equal(id, Scalar("select hd_left_id from Baby_Computed_Data where baby_id = @p0", baby))
    End Sub

    ' Once the selected disposition is deleted, saving with no disposition for any ear clears the
    ' selection.
    <Fact>
    Public Sub HearingDispositionSelectionIsClearedWhenNoEarHasOne()
        Dim baby As Guid = AddBaby()
        Dim hd As New HearingDisposition(ConnectionString, "admin", 60)
        Dim id As Guid = hd.CreateHearingDisposition("baby_id", baby, "confirmed", "Y", "ear", "L", "disposition_type", New Guid("0DD0BBBB-FA1C-4398-9230-045D3CE59605"),
                                                     "degree_of_loss", New Guid("00DABBBB-FA1C-4398-9230-045D3CE59602"), "configuration_of_loss", Guid.Empty,
                                                     "date_confirmed", DateTime.Today, "date_evaluated", DateTime.Today)
        Dim mc As MostConclusiveResults = NewMCRs()
        Assert.True(mc.SetCurrentBaby(baby))
        ' The id is selected explicitly as the left ear's disposition, with every other slot
        ' empty.
        Assert.True(mc.UpdateSelectedHearingDisposition(baby, id, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty))
        Assert.Equal(id, mc.SelectedDispositionLeftID)
        ' The removal is given mc, the same instance that holds the selection.
        Assert.True(hd.RemoveHearingDisposition(id, mc), hd.Messages)

        Assert.True(mc.UpdateSelectedHearingDisposition(baby, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty))
        ' A new instance shows that the cleared selection was stored, not just held in memory.
        Dim again As MostConclusiveResults = NewMCRs()
        Assert.True(again.SetCurrentBaby(baby))
        Assert.Equal(Guid.Empty, again.SelectedDispositionLeftID)
        ' The cleared column holds DBNull, not an empty Guid.
        Assert.Equal(DBNull.Value, Scalar("select hd_left_id from Baby_Computed_Data where baby_id = @p0", baby))
    End Sub

    <Fact>
    Public Sub RecommendedActionIsAddedAndCompleted()
        Dim baby As Guid = AddBaby()
        Dim needsAbr As New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59603")
        Dim pending As New Guid("0E00BBBB-FA1C-4398-9230-045D3CE59608")
        Dim completed As New Guid("C60840F4-C131-5D52-B022-301D03A13245")
        Dim ra As New RecomAction(ConnectionString, "admin", 60)
        ' The baby's actions are loaded before one is added through the same instance.
        ra.getRecomAction(baby)
        ra.addRecomAction(baby, Guid.Empty, needsAbr, "Needs Diagnostic ABR", New DateTime(2026, 6, 1), New DateTime(1900, 1, 1), pending, "Pending",
                          "Book an ABR", False, "", "", Guid.Empty, "", "", Guid.Empty, DateTime.Today, Guid.Empty, Guid.Empty, -1, -1, "")
        ' Each read-back uses a new instance, so it sees only what was stored.
        Dim added As DataRow = New RecomAction(ConnectionString, "admin", 60).getRecomAction(baby).Tables(0).Rows.Cast(Of DataRow).Single()
        Assert.Equal("Pending", added("status").ToString())
        ' target_mo reads back as 6 for the target date of 1 June.
        Assert.Equal(6, CInt(added("target_mo")))
        Dim recomId As Guid = CType(added("recom_id"), Guid)

        Dim ra2 As New RecomAction(ConnectionString, "admin", 60)
        ra2.getRecomAction(baby)
        ' The edit sets the Completed status with today's date and new description text.
        ra2.editRecomAction(recomId, baby, Guid.Empty, needsAbr, "Needs Diagnostic ABR", New DateTime(2026, 6, 1), DateTime.Today, completed, "Completed",
                            "ABR done", False, "", "", Guid.Empty, "", "", Guid.Empty, DateTime.Today, Guid.Empty, "")
        Dim done As DataRow = New RecomAction(ConnectionString, "admin", 60).getRecomAction(baby).Tables(0).Rows.Cast(Of DataRow).Single()
        Assert.Equal("Completed", done("status").ToString())
        Assert.Equal("ABR done", done("description").ToString())
        ' Changing the status fills date_status_changed.
        Assert.False(IsDBNull(done("date_status_changed")))
    End Sub

    ' The web list's Responsible column (resp_party_name) names a person chosen through Find.
    <Fact>
    Public Sub RecommendedActionNamesItsResponsiblePerson()
        Dim baby As Guid = AddBaby()
        Dim ra As New RecomAction(ConnectionString, "admin", 60)
        ra.getRecomAction(baby)
        ra.addRecomAction(baby, Guid.Empty, New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59603"), "Needs Diagnostic ABR", New DateTime(2026, 6, 1), New DateTime(1900, 1, 1),
                          New Guid("0E00BBBB-FA1C-4398-9230-045D3CE59608"), "Pending", "Book an ABR", True, "", "", New Guid("F066E1A3-4091-4F04-A595-E4346D0BCF17"),
                          "", "", Guid.Empty, DateTime.Today, Guid.Empty, Guid.Empty, -1, -1, "")
        Dim added As DataRow = New RecomAction(ConnectionString, "admin", 60).getRecomAction(baby).Tables(0).Rows.Cast(Of DataRow).Single()
        ' The fixed responsible-party id must belong to a seeded person whose name reads
        ' "Audiologist, Staff".
        Assert.Equal("Audiologist, Staff", added("resp_party_name").ToString())
    End Sub

    ' A typed Recommended By name is the person of that name (no person is added for it), as the
    ' desktop's Recommended Actions take typed names; a name that is no one's finds nobody.
    <Fact>
    Public Sub RecommendedActionTakesATypedNamesPerson()
        Dim baby As Guid = AddBaby()
        Dim ra As New RecomAction(ConnectionString, "admin", 60)
        ra.getRecomAction(baby)
        ' checkName takes a last and a first name and returns the matching person's id, or
        ' Guid.Empty when none matches.
        Dim staff As Guid = ra.checkName("Audiologist", "Staff")
        Assert.Equal(Guid.Empty, ra.checkName("Audiologist", "Nobody"))
        ' The typed names are passed together with the id checkName found.
        ra.addRecomAction(baby, Guid.Empty, New Guid("00C0BBBB-FA1C-4398-9230-045D3CE59603"), "Needs Diagnostic ABR", New DateTime(2026, 6, 1), New DateTime(1900, 1, 1),
                          New Guid("0E00BBBB-FA1C-4398-9230-045D3CE59608"), "Pending", "Book an ABR", True, "", "", Guid.Empty,
                          "Audiologist", "Staff", staff, DateTime.Today, Guid.Empty, Guid.Empty, -1, -1, "")
        Dim added As DataRow = New RecomAction(ConnectionString, "admin", 60).getRecomAction(baby).Tables(0).Rows.Cast(Of DataRow).Single()
        Assert.Equal("Audiologist, Staff", added("med_person_name").ToString())
    End Sub

    <Fact>
    Public Sub RiskAssessmentIsRecordedAndFlagsTheBaby()
        Dim baby As Guid = AddBaby()
        Dim nicu As New Guid("A0C0BBB1-FA1C-4398-9230-045D3CE59602")
        Dim ri As New RiskIndicators(ConnectionString, "admin", 60)
        ' The evaluation is added first, and its returned id ties each result row to it.
        Dim evalId As Guid = ri.AddRiskEvaluation(Common.Hash("baby_id", baby, "change_user_id", "admin"))
        ri.AddRiskResult(Common.Hash("indicators_id", evalId, "indicator_id", nicu, "result", "Y", "details", "7 days", "date_assessed", DateTime.Today, "change_user_id", "admin"))

        Dim history As DataTable = ri.GetAssessmentHistory(baby).Tables("Assessments")
        ' The history has one column per indicator, here read by the indicator's description.
        Assert.Equal("Y", history.Rows.Cast(Of DataRow).Single()("NICU > 48 hrs").ToString())
        Dim flags As DataSet = New BabyTransitions(ConnectionString, "admin", 60).getRecomActionDS(baby, MainFacility, False, False)
        ' Every returned table is searched for a HasRisk column, since the test fixes none of
        ' them.
        Assert.Contains(flags.Tables.Cast(Of DataTable).SelectMany(Function(t) t.Rows.Cast(Of DataRow)),
                        Function(r) r.Table.Columns.Contains("HasRisk") AndAlso r("HasRisk").ToString() = "Y")
    End Sub

    <Fact>
    Public Sub AutoFillRisksAnswersFromTheBabyRecord()
        ' A weight of 1200 replaces the default 3200.
        Dim baby As Guid = AddBaby(weight:=1200)
        Dim ri As New RiskIndicators(ConnectionString, "admin", 60)
        ri.SaveAutoFillRisks(baby, "admin", False)
        ' One auto-filled assessment row results: the birth weight answer is "Y" and the NICU
        ' answer is "N".
        Dim row As DataRow = ri.GetAssessmentHistory(baby).Tables("Assessments").Rows.Cast(Of DataRow).Single()
        Assert.Equal("Y", row("Birth Weight").ToString())
        Assert.Equal("N", row("NICU > 48 hrs").ToString())
    End Sub
End Class
