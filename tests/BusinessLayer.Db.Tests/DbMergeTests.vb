Imports System.Data.SqlClient
Imports System.Linq
Imports HiTrack_4.BusinessLayer

' Import, merge and export through the 003 classes the program calls: a screening equipment's XML
' file (data model 30) goes into a batch of the merge database, the batch merges into HiTrack_4,
' and the facility's babies go out to a transfer file.
Public Class DbMergeTests
    Private Shared ReadOnly AdminId As New Guid("B7CC33E8-1D38-53AB-8357-F456BE15A8C6")
    Private Shared ReadOnly MainFacility As New Guid("115A570F-AA48-547A-B5AE-B920032BB189")
    Private Shared ReadOnly Default2Stage As New Guid("ABABABAB-FA1C-4398-9230-045D31321600")
    Private Const ScreeningXml As Short = 30
    Private Const Level As Short = Merger.MergeLevel.Screening_Equipment_Merge
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "ht4-merge-tests") & "/"
    ' The merger hands its open connection's string on (SqlConnection.ConnectionString), which keeps
    ' the password only with Persist Security Info, as the program's saved connections have it.
    Private Shared ReadOnly Main As String = ConnectionString & ";Persist Security Info=True"
    Private Shared ReadOnly Merge As String = MergeConnectionString & ";Persist Security Info=True"

    ' One <Screening> per test, as the equipment writes them: the baby's fields and the test's.
    Private Shared Function ScreeningFile(ParamArray screenings As String()()) As String
        Directory.CreateDirectory(Folder)
        Dim name As String = "screen" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".xml"
        Dim xml As New Text.StringBuilder("<Screenings>")
        For Each s As String() In screenings
            xml.Append("<Screening><MRN>" & s(0) & "</MRN><LastName>" & s(1) & "</LastName><FirstName>" & s(2) & "</FirstName>" &
                       "<Gender>F</Gender><BirthDate>" & s(3) & "</BirthDate><TestType>TEOAE</TestType><Ear>" & s(4) & "</Ear>" &
                       "<Result>" & s(5) & "</Result><TestDate>" & s(6) & "</TestDate><TestID>" & s(4) & "1</TestID></Screening>")
        Next
        xml.Append("</Screenings>")
        File.WriteAllText(Folder & name, xml.ToString)
        Return name
    End Function

    Private Shared Function Import(file_name As String, Optional unnamed As Boolean = False) As Guid
        Dim msg As String = ""
        Dim importer As New DataTranslator(Main, Merge, MainFacility, Folder & "import.log", MainFacility)
        importer.SetSessionVariables(AdminId, "admin", 60)
        Assert.True(importer.LoadTranslationRules(ScreeningXml, CShort(importer.GetCurrentStrategyForDataModel(ScreeningXml)), msg), msg)
        Dim batch As Guid
        Assert.True(importer.ImportData(Folder, file_name, 0, Level, msg, batch, If(unnamed, Nothing, file_name)), msg)
        Return batch
    End Function

    Private Shared Function NewMerger() As Merger
        Dim m As New Merger(Main, Merge, MainFacility, Default2Stage, Folder & "merge.log", Level, "admin")
        Dim msg As String = ""
        Assert.True(m.InitDBObjects(msg), msg)
        m.CurrentUser = AdminId
        ' A merge an earlier failed run left open would hold the facility (the merge page's reset).
        m.ClearCurrentMergeProcess()
        Return m
    End Function

    Private Shared Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using cn As New SqlConnection(ConnectionString), cmd As New SqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function TestsOfBaby(last_name As String, first_name As String) As Integer
        Return CInt(Scalar("select count(*) from Test t inner join Event e on e.id = t.event_id inner join Baby b on b.id = e.baby_id " &
                           "where b.last_name = @p0 and b.first_name = @p1", last_name, first_name))
    End Function

    Private Shared Function UniqueName() As String
        Return "M" & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    ' A baby as the baby screen adds it, born at the facility (Main Facility unless given); the same
    ' babyDetail deletes it.
    Private Shared Sub AddBaby(bd As babyDetail, id As Guid, last As String, born As DateTime, Optional brn As String = "", Optional facility As Guid? = Nothing)
        bd.BabyDetailInsert(id, last, "Ann", "", brn, New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), If(facility, MainFacility), Guid.Empty, -1, "",
                            "N"c, "N"c, 38, "", 3200, "N"c, -1, MainFacility, born, "N"c, "", "", "", "F"c, "admin", Default2Stage,
                            New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"), New Guid("AD105D1A-B10F-ACE0-0000-000000000001"), DateTime.Now)
    End Sub

    ' Tools → Transfer of the babies born on a day, as plain XML.
    Private Shared Function TransferFile(born As DateTime) As String
        Directory.CreateDirectory(Folder)
        Dim exporter As New HTBabyInfoExporter(Main, Folder, MainFacility, "Main Facility", AdminId, "admin", New Settings(Main, "admin", 60), 60)
        exporter.PlainXMLFormat = True
        Return exporter.ExportBabyInfoBasedOnBirthDate(born, born, Folder)
    End Function

    ' Merge Data with an XML transfer file source: the file's import into a batch.
    Private Shared Function ImportTransfer(transfer As String) As Guid
        Dim importer As New DataTranslator(Main, Merge, MainFacility, Folder & "import.log", MainFacility)
        importer.SetSessionVariables(AdminId, "admin", 60)
        Dim fileFacility As Guid = MainFacility, protocol As Guid = Default2Stage
        Return importer.ImportHT4Data(transfer, 0, Merger.MergeLevel.HT4X_Upstream_Transfer_Data, False, False, AdminId, Folder, Folder, fileFacility, New Settings(Main, "admin", 60), protocol)
    End Function

    <Fact>
    Public Sub ImportedBabiesWithTheirTestsMergeIntoHiTrack4()
        Dim last As String = UniqueName()
        Dim batch As Guid = Import(ScreeningFile(
            {last & "1", last, "Ann", "2026-11-01T08:30:00", "L", "Pass", "2026-11-02T09:00:00"},
            {last & "1", last, "Ann", "2026-11-01T08:30:00", "R", "Refer", "2026-11-02T09:05:00"},
            {last & "2", last, "Beth", "2026-11-03T10:00:00", "L", "Pass", "2026-11-04T09:00:00"}))
        Dim msg As String = ""
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))

        Assert.Equal(2, TestsOfBaby(last, "Ann"))
        Assert.Equal(1, TestsOfBaby(last, "Beth"))
        Assert.Equal("FAD0BBBB-FA1C-4398-9230-045D3CE59602", Scalar("select t.result from Test t inner join Event e on e.id = t.event_id inner join Baby b on b.id = e.baby_id " &
                                                                      "where b.last_name = @p0 and t.ear = 'R'", last).ToString.ToUpper)
        Assert.Equal(MainFacility.ToString, Scalar("select responsible_facility from Baby where last_name = @p0 and first_name = 'Ann'", last).ToString.ToLower)
    End Sub

    <Fact>
    Public Sub ABabyImportedAgainMatchesAndItsNewTestJoinsTheBabyWithAMatchHistoryEntry()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        Dim first As Guid = Import(ScreeningFile({last & "1", last, "Cara", "2026-10-01T08:30:00", "L", "Refer", "2026-10-02T09:00:00"}))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(first, False, False, Level, msg))
        Dim baby As String = Scalar("select id from Baby where last_name = @p0", last).ToString

        Dim rescreen As Guid = Import(ScreeningFile({last & "1", last, "Cara", "2026-10-01T08:30:00", "L", "Pass", "2026-10-20T09:00:00"}))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(rescreen, False, False, Level, msg))

        Assert.Equal(1, CInt(Scalar("select count(*) from Baby where last_name = @p0", last)))
        Assert.Equal(2, TestsOfBaby(last, "Cara"))
        Assert.Equal(baby, Scalar("select primary_key from Match_History_Record where batch_id = @p0 and merge_view_id = 3", rescreen.ToString).ToString)
    End Sub

    ' A merged baby's MRN is its medical id at the file's facility (not its NHS number); a file with
    ' the MRN again matches the baby and adds no second medical id.
    <Fact>
    Public Sub AMergedBabysMRNIsItsMedicalIdAtTheFilesFacilityOnce()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        For Each ear As String In {"L", "R"}
            Dim batch As Guid = Import(ScreeningFile({last & "1", last, "Kim", "2026-06-01T08:30:00", ear, "Pass", "2026-06-02T09:00:00"}))
            Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))
        Next
        Dim baby As String = Scalar("select id from Baby where last_name = @p0 and (brn is null or brn = '')", last).ToString
        Assert.Equal(1, CInt(Scalar("select count(*) from Person_Assigned_Medical_ID_for_Birth_at_Facility where person_id = @p0 and facility_id = @p1", baby, MainFacility.ToString)))
        Assert.Equal(last & "1", Scalar("select IDNumber from Person_Assigned_Medical_ID_for_Birth_at_Facility where person_id = @p0 and facility_id = @p1", baby, MainFacility.ToString))
    End Sub

    ' Review (007's ManualMerge) lists a view's rows by the view's name: a baby's medical id is in
    ' the merge set's table that views 20 and 40 share.
    <Fact>
    Public Sub ABatchsRowsOfTheBabyMedicalIdViewAreListed()
        Dim msg As String = ""
        Dim batch As Guid = Import(ScreeningFile({"R" & UniqueName(), UniqueName(), "Ann", "2026-06-03T08:30:00", "L", "Pass", "2026-06-04T09:00:00"}))
        Dim rows As HT4MergeDataSet = NewMerger().GetMergeDataSetByStatus(batch, Merger.MergeRowStatus.Imported, 200, msg, True, "Baby_Medical_ID")
        Assert.Equal(1, rows.Tables("Person_Assigned_Medical_ID").Rows.Count)
    End Sub

    ' A babies-only batch's status counts list its medical id once, under Baby_Medical_ID.
    <Fact>
    Public Sub ABabiesOnlyBatchsCountsListItsMedicalIdUnderBabyMedicalIdAlone()
        Dim batch As Guid = Import(ScreeningFile({"R" & UniqueName(), UniqueName(), "Ann", "2026-06-03T08:30:00", "L", "Pass", "2026-06-04T09:00:00"}))
        Dim counts As DataTable = NewMerger().GetMergeStatusCountsDataSet(batch, Level).Tables(0)
        Assert.Equal({"Baby_Medical_ID"}, counts.Select("view_name like '%Medical_ID'").Select(Function(r) r("view_name").ToString))
    End Sub

    ' A batch imported without its source file's name merges as a named one does; the merge ends
    ' its merge history row and lets go of its log, which the next import writes to.
    <Fact>
    Public Sub ABatchWithoutItsFileNameMergesEndsItsMergeHistoryAndClosesItsLog()
        Dim last As String = UniqueName()
        Dim batch As Guid = Import(ScreeningFile({last & "1", last, "Gil", "2026-08-01T08:30:00", "L", "Pass", "2026-08-02T09:00:00"}), True)
        Dim msg As String = ""
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))
        Assert.Equal(1, TestsOfBaby(last, "Gil"))
        File.Open(Folder & "merge.log", FileMode.Append, FileAccess.Write, FileShare.None).Close()
        Assert.IsType(Of Date)(Scalar("select finished_datetime from merge_history_for_facility where batch_id = @p0", batch.ToString))
    End Sub

    ' Review's loader (007's ManualMerge): the facility's merger with its log and code tables.
    Private Function ReviewLoader() As Merger
        Dim loader As New Merger(Main, Merge, MainFacility, Default2Stage, Folder & "merge.log", Level, "deploader"), msg As String = ""
        Directory.CreateDirectory(Folder)
        loader.SetFacility(MainFacility, MainFacility, Default2Stage, True, "deploader")
        Assert.True(loader.InitDBObjects(msg), msg)
        loader.LoadCodeTableValues(True, True)
        Return loader
    End Function

    ' Review's loader (007's ManualMerge) logs an unknown test type and lets go of the log, which the
    ' next import or merge opens.
    <Fact>
    Public Sub ReviewLogsAnUnknownCodeAndLetsGoOfTheLog()
        Dim loader As Merger = ReviewLoader(), nice As String = ""
        Assert.Equal(Merger.MergeRowStatus.UnknownCodes, loader.TranslateCodeValuesForField("test_type", "OAE-X", nice, 8, True, True))
        File.Open(Folder & "merge.log", FileMode.Append, FileAccess.Write, FileShare.None).Close()
        Assert.Contains("view #8" & vbTab & "OAE-X", File.ReadAllText(Folder & "merge.log"))
    End Sub

    ' Review's loader meeting an unknown code while an import or merge run holds the log logs nothing
    ' then; once the log is free it logs the next one and lets go of the log again.
    <Fact>
    Public Sub ReviewMeetingTheLogHeldElsewhereLetsGoOfItOnceItIsFree()
        Dim loader As Merger = ReviewLoader(), nice As String = ""
        Using File.Open(Folder & "merge.log", FileMode.Append, FileAccess.Write, FileShare.None)
            loader.TranslateCodeValuesForField("test_type", "OAE-Y", nice, 8, True, True)
        End Using
        Assert.Equal(Merger.MergeRowStatus.UnknownCodes, loader.TranslateCodeValuesForField("test_type", "OAE-Z", nice, 8, True, True))
        File.Open(Folder & "merge.log", FileMode.Append, FileAccess.Write, FileShare.None).Close()
        Assert.Contains("view #8" & vbTab & "OAE-Z", File.ReadAllText(Folder & "merge.log"))
    End Sub

    ' A baby merged with a pass in both ears takes the protocol's automatic transitions on.
    <Fact>
    Public Sub AMergedBabyThatPassedBothEarsLeavesNeedInpatientScreening()
        Dim last As String = UniqueName()
        Dim batch As Guid = Import(ScreeningFile({last & "1", last, "Hana", "2026-07-01T08:30:00", "L", "Pass", "2026-07-02T09:00:00"},
                                                 {last & "1", last, "Hana", "2026-07-01T08:30:00", "R", "Pass", "2026-07-02T09:05:00"}))
        Dim msg As String = ""
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))
        Assert.NotEqual("BBBBBBBB-FA1C-4398-9230-045D3CE59643", Scalar("select baby_state from Baby where last_name = @p0", last).ToString.ToUpper)
    End Sub

    ' The screening page saves a merged baby's screening: its save reads every event's status.
    <Fact>
    Public Sub AMergedBabysScreeningSavesOnTheScreeningPage()
        Dim last As String = UniqueName()
        Dim batch As Guid = Import(ScreeningFile({last & "1", last, "Ida", "2026-07-01T08:30:00", "L", "Refer", "2026-07-02T09:00:00"}))
        Dim msg As String = ""
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))
        Dim etf As New EventTestFreq(ConnectionString, "admin", 60)
        etf.getFreshEventTestFreqDataSet(New Guid(Scalar("select id from Baby where last_name = @p0", last).ToString), "S")
        Assert.True(etf.SaveData(), etf.GetErrorMessages())
    End Sub

    ' A baby with another's last name and birth date but another first name is only a possible
    ' match (80 of 100): the batch waits, and the merge staff add it as a baby of its own.
    <Fact>
    Public Sub APossibleMatchWaitsForManualMergeAndIsAddedAsANewBaby()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        Dim first As Guid, staff As Merger = NewMerger()
        Dim twin As Guid = WaitingTwinBatch(last, staff, first)
        Assert.Equal(0, CInt(Scalar("select count(*) from Baby where last_name = @p0 and first_name = 'Ella'", last)))
        ' listed with its rows to merge among the batches waiting to be resolved; the merged first batch is not
        Dim listed As DataTable = NewMerger().GetFacilityBatchPendingCounts(Date.Now.AddDays(-300)).Tables("Import_Batch")
        Assert.Empty(listed.Select("id = '" & first.ToString & "'"))
        Assert.Equal(2, CInt(listed.Select("id = '" & twin.ToString & "'").Single()("pending_rows")))

        Dim waiting As HT4MergeDataSet = staff.GetMergeDataSetByStatus(twin, Merger.MergeRowStatus.WaitingForManualResolution, 0, msg, False, "Baby")
        Assert.Equal(1, waiting.Tables("Baby").Rows.Count)
        ' the merge staff's candidates for it (ManualMergeDetail): the baby of the first batch
        Dim missing As Long
        Assert.True(staff.LoadMatchCandidatesForObject(waiting.Tables("Baby").Rows(0), 0, missing, "id", msg), msg)
        Assert.Equal("Dana", staff.Match_CandidateDataSet.Tables(Merger.TemporaryCandidateTableName).Rows(0)("first_name"))
        ' added; the batch still waits with the baby's screening, which the next merge of the batch takes
        Assert.Equal(Merger.MergeRowStatus.WaitingForManualResolution,
                     staff.ManualMergeSingleRowIntoView(twin, waiting.Tables("Baby").Rows(0), Merger.MergeViews.Baby, True, Level, msg))
        Assert.Equal(1, CInt(Scalar("select count(*) from Baby where last_name = @p0 and first_name = 'Ella'", last)))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(twin, False, False, Level, msg))
        Assert.Equal(1, TestsOfBaby(last, "Ella"))
    End Sub

    ' A test whose type the code tables lack waits with Unknown Codes; the fields the merge staff may
    ' correct (008's pending browser, 007's Details) name its type.
    <Fact>
    Public Sub ATestsTypeIsAmongTheFieldsToCorrect()
        Dim fields As DataRow() = NewMerger().GetMergeViewsDataSet().Tables("Merge_View_Field").Select("view_id = 8 and ui_usage in ('P', 'L', 'U')")
        Assert.Contains(fields, Function(f) f("merge_field").ToString = "test_type")
    End Sub

    ' Dana's batch merged, then her twin Ella's (the same last name and birth date, another first
    ' name): Ella is only a possible match, so the staff's merge of her batch waits.
    Private Function WaitingTwinBatch(last As String, staff As Merger, Optional ByRef first As Guid = Nothing) As Guid
        Dim msg As String = ""
        first = Import(ScreeningFile({last & "1", last, "Dana", "2026-09-01T08:30:00", "L", "Pass", "2026-09-02T09:00:00"}))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(first, False, False, Level, msg))
        Dim twin As Guid = Import(ScreeningFile({last & "2", last, "Ella", "2026-09-01T08:30:00", "R", "Pass", "2026-09-02T09:30:00"}))
        Assert.Equal(Merger.BatchStatus.WaitingForManualResolution, staff.ExecuteBatchMerge(twin, False, False, Level, msg))
        Return twin
    End Function

    ' The merge staff take a possible match's candidate (Use This Candidate): the baby is the first
    ' batch's, and the next merge of the batch gives it the screening.
    <Fact>
    Public Sub APossibleMatchMergedIntoItsCandidateTakesItsScreening()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        Dim staff As Merger = NewMerger()
        Dim twin As Guid = WaitingTwinBatch(last, staff)

        Dim waiting As HT4MergeDataSet = staff.GetMergeDataSetByStatus(twin, Merger.MergeRowStatus.WaitingForManualResolution, 0, msg, False, "Baby")
        Dim missing As Long
        Assert.True(staff.LoadMatchCandidatesForObject(waiting.Tables("Baby").Rows(0), 0, missing, "id", msg), msg)
        Dim match As Guid = CType(staff.Match_CandidateDataSet.Tables(Merger.TemporaryCandidateTableName).Rows(0)("match_id"), Guid)
        ' matched; the baby's screening waits for the next merge of the batch
        Assert.Equal(Merger.MergeRowStatus.WaitingForManualResolution, staff.ManualMergeFromMatchCandidate(twin, waiting.Tables("Baby").Rows(0), match, Merger.MergeViews.Baby, Level, msg, New Hashtable))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(twin, False, False, Level, msg))
        Assert.Equal(2, TestsOfBaby(last, "Dana"))
    End Sub

    ' The merge staff discard a waiting baby's medical id (Discard Incoming Record; 007's Details sends
    ' the row as a one-row set): the staged row leaves the batch.
    <Fact>
    Public Sub AWaitingBabysMedicalIdDiscardedLeavesTheBatch()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        Dim staff As Merger = NewMerger()
        Dim twin As Guid = WaitingTwinBatch(last, staff)

        Dim ids As DataTable = staff.GetMergeDataSetByStatus(twin, Merger.MergeRowStatus.Imported, 0, msg, True, "Baby_Medical_ID").Tables("Person_Assigned_Medical_ID")
        Dim sent As New DataSet()
        sent.Tables.Add(ids.Copy())
        Assert.True(staff.DeleteMergeRow(sent, Merger.MergeViews.Baby_Medical_ID, True, msg), msg)
        Assert.Equal(0, CInt(Scalar("select count(*) from HT4Merge..Person_Assigned_Medical_ID_for_Birth_at_Facility where batch_id = @p0", twin.ToString)))
    End Sub

    ' The silent merge (the client's MERGE command line) copies the merge source's file into the
    ' program's Merge folder, imports and merges it, and renames both copies .old.
    <Fact>
    Public Sub TheSilentMergeMergesTheMergeSourcesFileAndKeepsItAsOld()
        Dim last As String = UniqueName()
        Dim source As String = Scalar("select File_Location from Equipment where ID = 1").ToString
        Directory.CreateDirectory(source)
        File.Copy(Folder & ScreeningFile({last & "1", last, "Gail", "2026-08-01T08:30:00", "L", "Pass", "2026-08-02T09:00:00"}), source & "screening.xml", True)
        Dim root As String = Path.Combine(Folder, "app" & last)
        Directory.CreateDirectory(Path.Combine(root, "Merge"))
        Directory.CreateDirectory(Path.Combine(root, "Logs"))
        Dim msg As String = ""
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, New MergerSilent(Main, 1, "admin", "ht4admin", MainFacility, MainFacility, root).MergeFile(msg))
        Assert.Equal(1, TestsOfBaby(last, "Gail"))
        Assert.False(File.Exists(source & "screening.xml"))
        Assert.Single(Directory.GetFiles(Path.Combine(root, "Merge"), "s_xml_*.old"))
    End Sub

    ' A facility's babies born on a day go to a transfer file (the plain XML of HT4MergeDataSet)
    ' that reads back, as the importer reads it, with the babies and their tests; the transfer is in
    ' the facility's export history.
    <Fact>
    Public Sub AFacilitysBabiesExportToATransferFileThatReadsBack()
        Dim last As String = UniqueName()
        Dim msg As String = ""
        ' a birth day of its own, so the export holds this test's baby alone
        Dim born As DateTime = New DateTime(2000, 1, 1).AddDays(New Random().Next(0, 7000))
        Dim dob As String = born.ToString("yyyy-MM-dd") & "T08:30:00", tested As String = born.AddDays(1).ToString("yyyy-MM-dd")
        Dim batch As Guid = Import(ScreeningFile({last & "1", last, "Fay", dob, "L", "Pass", tested & "T09:00:00"},
                                                 {last & "1", last, "Fay", dob, "R", "Pass", tested & "T09:05:00"}))
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, False, Level, msg))

        Dim exporter As New HTBabyInfoExporter(Main, Folder, MainFacility, "Main Facility", AdminId, "admin", New Settings(Main, "admin", 60), 60)
        exporter.PlainXMLFormat = True
        Dim transfer As String = exporter.ExportBabyInfoBasedOnBirthDate(born, born, Folder)

        Dim back As New HT4MergeDataSet("", HT4MergeDataSet.State.Merge, 0)
        back.ReadXml(transfer, XmlReadMode.IgnoreSchema)
        Dim babies As DataRow() = back.Tables("Baby").Select("last_name = '" & last & "'")
        Assert.Single(babies)
        Dim tests As Integer = 0
        For Each ev As DataRow In back.Tables("Event").Select("baby_id = '" & babies(0)("id").ToString & "'")
            tests += back.Tables("Test").Select("event_id = '" & ev("id").ToString & "'").Length
        Next
        Assert.Equal(2, tests)
        Dim history As DataTable = exporter.GetExportHistoryForFacility().Tables(0)
        Assert.Contains(history.Rows.Cast(Of DataRow), Function(r) r("export_desc").ToString = "Birth date Transfer" AndAlso CDate(r("start_date_criteria")) = born.Date)
        Assert.True(New HTExportHistoryManager(Main, MainFacility, "admin").GetLastTransferDateForFacilityFromDatabase() >= born.Date.AddDays(1).AddSeconds(-1))
    End Sub

    ' A baby added on the baby screen goes to a transfer file (Tools → Transfer) as well, with an
    ' audiogram made as the audiogram editor makes it (its event, then the audiogram of the same id)
    ' naming its event, and with its contact: the person the contact role names and her address,
    ' which the file's data set takes only with its type, use and CASS flag.
    <Fact>
    Public Sub ABabyAddedInTheProgramGoesToATransferFile()
        Dim last As String = UniqueName()
        Dim born As DateTime = New DateTime(1980, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim baby As Guid = bd.GetNextGuid()
        AddBaby(bd, baby, last, born)
        Dim etf As New EventTestFreq(Main, "admin", 60)
        etf.getFreshEventTestFreqDataSet(baby, "A")
        Dim ev As Guid
        Assert.True(etf.insertEvent(ev, MainFacility, Guid.Empty, Guid.Empty, New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59652"), Guid.Empty, born.AddDays(20), "A"))
        Assert.True(etf.insertAudiogram(ev, born.AddDays(20), "First"))
        Assert.True(etf.SaveData(), etf.GetErrorMessages())
        Dim pi As New PersonInfo(Main, "admin", 60)
        Dim mother As Guid = pi.AddPerson(Common.Hash("last_name", last, "first_name", "Mary", "is_person", "Y", "deleted", "N", "gender", "F", "change_user_id", "admin"), MainFacility)
        pi.AddAddress(Common.Hash("party_id", mother, "line_1", "1 Main St", "city", "Logan", "state", "UT", "zip", "84321", "change_user_id", "admin"))
        Dim contacts As New Contacts(Main, baby, "B", "A")
        contacts.SetSessionVariables("admin", 60)
        contacts.LoadData(baby)
        Dim msg As String = ""
        Assert.True(contacts.AddContactRole(mother, New Guid("CAAABBBB-FA1C-4398-9230-045D3CE59657"), msg), msg)
        Assert.True(contacts.FinishTrans(msg), msg)

        Dim back As New HT4MergeDataSet("", HT4MergeDataSet.State.Merge, 0)
        back.ReadXml(TransferFile(born), XmlReadMode.IgnoreSchema)
        Assert.Equal("N", back.Tables("Baby").Select("last_name = '" & last & "'").Single()("consent_given_verbally"))
        Assert.Equal(ev.ToString(), back.Tables("Audiogram").Select("baby_id = '" & baby.ToString & "'").Single()("Event_id").ToString())
        Assert.Equal("Mary", back.Tables("Person").Select("id = '" & mother.ToString & "'").Single()("first_name"))
        Assert.Equal("Logan", back.Tables("Address").Select("party_id = '" & mother.ToString & "'").Single()("city"))
    End Sub

    ' Baby Basket's transfer file holds the basket's babies alone, not one born between them.
    <Fact>
    Public Sub ABabyBasketsTransferFileHoldsTheBasketsBabiesAlone()
        Dim last As String = UniqueName()
        Dim born As DateTime = New DateTime(1920, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim user As Guid = Guid.NewGuid(), basket As New BabyBasket(Main, user)
        Dim ids As Guid() = {bd.GetNextGuid(), bd.GetNextGuid(), bd.GetNextGuid()}
        For i As Integer = 0 To 2
            AddBaby(bd, ids(i), last, born.AddDays(i))
        Next
        basket.AddBabyToBabyBasket(ids(0))
        basket.AddBabyToBabyBasket(ids(2))
        Dim exporter As New HTBabyInfoExporter(Main, Folder, MainFacility, "Main Facility", AdminId, "admin", New Settings(Main, "admin", 60), 60)
        exporter.PlainXMLFormat = True
        Directory.CreateDirectory(Folder)

        Dim back As New HT4MergeDataSet("", HT4MergeDataSet.State.Merge, 0)
        back.ReadXml(exporter.ExportBabyInfoBasedBabyBasket(Folder, user), XmlReadMode.IgnoreSchema)
        Assert.Equal({ids(0).ToString, ids(2).ToString}.OrderBy(Function(s) s), back.Tables("Baby").Rows.Cast(Of DataRow).Select(Function(r) r("id").ToString).OrderBy(Function(s) s))
    End Sub

    ' A transfer file holding a baby that moved to a facility the receiving database lacks adds that
    ' facility when it merges, visible and not deleted as Setup's facility list reads it.
    <Fact>
    Public Sub AFacilityATransferFileAddsIsListedVisible()
        Dim other As Guid = Guid.NewGuid(), name As String = UniqueName()
        Dim born As DateTime = New DateTime(1940, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Scalar("insert into Party (id, is_person, party_name, deleted, visibility) values (@p0, 'N', @p1, 'N', 1)", other, name)
        Scalar("insert into Facility (id, is_person, party_name, deleted, visibility) values (@p0, 'N', @p1, 'N', 1)", other, name)
        AddBaby(New babyDetail(Main, "admin", 60), Guid.NewGuid(), name, born, facility:=other)
        Dim transfer As String = TransferFile(born)
        Scalar("delete from Facility where id = @p0", other)
        Scalar("delete from Party where id = @p0", other)

        Dim msg As String = ""
        Dim batch As Guid = ImportTransfer(transfer)
        NewMerger().ExecuteBatchMerge(batch, False, False, Merger.MergeLevel.HT4X_Upstream_Transfer_Data, msg)

        Dim listed As DataRow = New Facility(Main, "admin", 60).FacilityList().Tables("Facility").Select("id = '" & other.ToString & "'").Single()
        Assert.Equal(1S, CShort(listed("visibility")))
        Assert.Equal("N", Scalar("select deleted from Party where id = @p0", other))
    End Sub

    ' A baby's transfer file merged into a database without the baby and its contact (deleted once
    ' the file is written) brings its contact (deceased on the day sent), medical id, frequency
    ' levels and hearing disposition along; its screener, a system person, merges from the file's
    ' persons and leaves no staged row behind.
    <Fact>
    Public Sub ATransferFileMergedElsewhereCarriesTheBabysContactMedicalIdLevelsAndHearingDisposition()
        Dim last As String = UniqueName()
        Dim born As DateTime = New DateTime(1960, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim baby As Guid = bd.GetNextGuid(), contact As Guid = Guid.NewGuid(), ev As Guid = Guid.NewGuid(), test As Guid = Guid.NewGuid()
        AddBaby(bd, baby, last, born, "M" & last)
        Scalar("insert into Party (id, is_person, party_name) values (@p0, 'Y', @p1)", contact, last & ", Mo")
        Scalar("insert into Person (id, is_person, last_name, first_name, party_name, deceased, deceased_date_dy, deceased_date_mo, deceased_date_yr) values (@p0, 'Y', @p1, 'Mo', @p1, 'Y', 15, 12, 2020)", contact, last)
        Scalar("insert into Contact_Role (contact_id, for_party_id, contact_role_type, role_start, change_datetime) values (@p0, @p1, 'CAAABBBB-FA1C-4398-9230-045D3CE59657', @p2, @p2)", contact, baby, born)
        Scalar("insert into Event (id, baby_id, facility_id, event_date, event_type, change_datetime) values (@p0, @p1, @p2, @p3, 'D', @p3)", ev, baby, MainFacility, born)
        Scalar("insert into Test (ID, event_id, test_type, screener_id, ear, conduction, test_date, change_datetime) values (@p0, @p1, 'DAF0BBBB-FA1C-4398-9230-045D3CE59604', 'F066E1A3-4091-4F04-A595-E4346D0BCF17', 'R', 'A', @p2, @p2)", test, ev, born)
        Scalar("insert into Frequency_Measurement (id, test_id, frequency, db_level, frequency_type, masked, change_datetime) values (@p0, @p1, 1000, 40, 'N', 'N', @p2)", Guid.NewGuid(), test, born)
        Scalar("insert into Hearing_Disposition (id, baby_id, confirmed, ear, disposition_type, degree_of_loss, date_evaluated, change_datetime) values (@p0, @p1, 'Y', 'L', '0DD0BBBB-FA1C-4398-9230-045D3CE59601', '00DABBBB-FA1C-4398-9230-045D3CE59602', @p2, @p2)", Guid.NewGuid(), baby, born)
        Dim transfer As String = TransferFile(born)
        bd.BabyDetailDelete(baby)
        Scalar("delete from Person where id = @p0", contact)
        Scalar("delete from Party where id = @p0", contact)

        Dim msg As String = ""
        Dim batch As Guid = ImportTransfer(transfer)
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, True, Merger.MergeLevel.HT4X_Upstream_Transfer_Data, msg))

        Assert.Equal(contact.ToString, Scalar("select contact_id from Contact_Role where for_party_id = @p0", baby).ToString.ToLower)
        Assert.Equal("Y", Scalar("select deceased from Person where id = @p0", contact))
        Assert.Equal(15, CInt(Scalar("select deceased_date_dy from Person where id = @p0", contact)))
        Assert.Equal("M" & last, Scalar("select IDNumber from Person_Assigned_Medical_ID_for_Birth_at_Facility where person_id = @p0", baby))
        Assert.Equal(40, CInt(Scalar("select db_level from Frequency_Measurement where test_id = @p0 and frequency = 1000", test)))
        Assert.Equal("00DABBBB-FA1C-4398-9230-045D3CE59602", Scalar("select degree_of_loss from Hearing_Disposition where baby_id = @p0", baby).ToString.ToUpper)
        Assert.Equal(0, CInt(Scalar("select count(*) from HT4Merge..System_Person where batch_id = @p0", batch.ToString)))
    End Sub

    ' A contact the receiving database already holds, marked deceased since, is deceased on that day
    ' once the baby's transfer file merges.
    <Fact>
    Public Sub AHeldContactMarkedDeceasedSinceIsDeceasedOnTheDayAfterTheMerge()
        Dim last As String = UniqueName()
        Dim born As DateTime = New DateTime(1960, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim baby As Guid = bd.GetNextGuid(), contact As Guid = Guid.NewGuid()
        AddBaby(bd, baby, last, born)
        Scalar("insert into Party (id, is_person, party_name) values (@p0, 'Y', @p1)", contact, last & ", Mo")
        Scalar("insert into Person (id, is_person, last_name, first_name, party_name, deceased, deceased_date_dy, deceased_date_mo, deceased_date_yr, change_datetime) values (@p0, 'Y', @p1, 'Mo', @p1, 'Y', 15, 12, 2020, now())", contact, last)
        Scalar("insert into Contact_Role (contact_id, for_party_id, contact_role_type, role_start, change_datetime) values (@p0, @p1, 'CAAABBBB-FA1C-4398-9230-045D3CE59657', @p2, @p2)", contact, baby, born)
        Dim transfer As String = TransferFile(born)
        Scalar("update Person set deceased = 'N', deceased_date_dy = null, deceased_date_mo = null, deceased_date_yr = null, change_datetime = @p1 where id = @p0", contact, born)

        Dim msg As String = ""
        Dim batch As Guid = ImportTransfer(transfer)
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, True, Merger.MergeLevel.HT4X_Upstream_Transfer_Data, msg))

        Assert.Equal("Y", Scalar("select deceased from Person where id = @p0", contact))
        Assert.Equal(15, CInt(Scalar("select deceased_date_dy from Person where id = @p0", contact)))
    End Sub

    ' A transfer file's baby that the receiving database holds under its own id (same name and
    ' birth) is matched to it: the held baby takes the screening along and, both ears passed, the
    ' protocol's transitions.
    <Fact>
    Public Sub ATransferredBabyHeldUnderAnotherIdTakesItsScreeningAndLeavesNeedInpatientScreening()
        Dim last As String = UniqueName()
        Dim born As DateTime = New DateTime(1960, 1, 1, 8, 30, 0).AddDays(New Random().Next(0, 7000))
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim sent As Guid = bd.GetNextGuid(), held As Guid = bd.GetNextGuid(), ev As Guid = Guid.NewGuid()
        AddBaby(bd, sent, last, born)
        Scalar("insert into Event (id, baby_id, facility_id, stage_code, event_date, event_type, change_datetime) values (@p0, @p1, @p2, 'BBBBBBBB-FA1C-4398-9230-045D3CE59643', @p3, 'S', @p3)", ev, sent, MainFacility, born)
        For Each ear As String In {"L", "R"}
            Scalar("insert into Test (ID, event_id, test_type, ear, result, test_invalid, test_date, change_datetime) values (@p0, @p1, 'DAF0BBBB-FA1C-4398-9230-045D3CE59601', @p2, 'FAD0BBBB-FA1C-4398-9230-045D3CE59601', 'N', @p3, @p3)", Guid.NewGuid(), ev, ear, born)
        Next
        Dim transfer As String = TransferFile(born)
        bd.BabyDetailDelete(sent)
        AddBaby(bd, held, last, born)

        Dim msg As String = ""
        Dim batch As Guid = ImportTransfer(transfer)
        Assert.Equal(Merger.BatchStatus.MergeSuccessfulNoProblems, NewMerger().ExecuteBatchMerge(batch, False, True, Merger.MergeLevel.HT4X_Upstream_Transfer_Data, msg))

        Assert.Equal(2, TestsOfBaby(last, "Ann"))
        Assert.NotEqual("BBBBBBBB-FA1C-4398-9230-045D3CE59643", Scalar("select baby_state from Baby where id = @p0", held).ToString.ToUpper)
    End Sub

    ' The program's set-up a facility sends along (its dBase files need OleDb, which Mono lacks).
    <Fact>
    Public Sub AFacilitysProgramInfoHoldsItsCodeListsAndTheFacility()
        Dim info As ProgramInfoDataSet = New HTProgramInfoExporter(Main, MainFacility, "Main Facility", AdminId, 60).GetProgramInfoFromDatabase(True)
        Assert.Equal("Main Facility", info.Tables("Facility").Rows(0)("party_name"))
        Assert.Single(info.Tables("Test_Type").Select("description = 'TEOAE'"))
    End Sub

    ' Leaving out the program info's one export table fills none of its tables.
    <Fact>
    Public Sub AProgramInfoFilledWithoutItsExportTableStaysEmpty()
        Dim info As New ProgramInfoDataSet(Main)
        info.FillExcludeTables(Common.Hash("g_or_f_id", MainFacility, "ht_user_id", AdminId, "visible_only", "Y"), "Program_Info_Export")
        Assert.Equal(0, info.Tables("Facility").Rows.Count)
        Assert.Equal(0, info.Tables("Test_Type").Rows.Count)
    End Sub

    ' An export set of the babies born on a day, filled without its one export table, holds none
    ' of them.
    <Fact>
    Public Sub AnExportSetFilledWithoutItsExportTableStaysEmpty()
        Dim bd As New babyDetail(Main, "admin", 60)
        Dim baby As Guid = bd.GetNextGuid()
        AddBaby(bd, baby, UniqueName(), New DateTime(2026, 3, 4, 10, 0, 0))
        Try
            Dim export As New HT4MergeDataSet(Main, HT4MergeDataSet.State.EXPORT, 60)
            export.EnforceConstraints = False
            export.FillExcludeTables(Common.Hash("facility_id", MainFacility, "start_date", New DateTime(2026, 3, 4), "end_date", New DateTime(2026, 3, 5),
                                                 "retrieval_criteria", 1, "where_clause", ""), "HT_Baby_Export")
            Assert.Equal(0, export.Tables("Baby").Rows.Count)
        Finally
            Call New babyList(Main, "admin", 60).babyDelete(baby)
        End Try
    End Sub

    ' Tools → Export Program Info writes the text files, a physician's with its address, phone and
    ' e-mail, before the dBase step (Jet OLE DB, which this machine lacks) stops it.
    <Fact>
    Public Sub AFacilitysProgramInfoExportWritesItsPhysicianToTheTextFiles()
        Dim code As String = Guid.NewGuid().ToString("N").Substring(0, 4)
        Dim pi As New PersonInfo(ConnectionString, "admin", 60)
        Dim id As Guid = pi.AddPerson(Common.Hash("last_name", "Pedi", "first_name", "Paul", "is_person", "Y", "deleted", "N", "gender", "M", "alt_id", code,
                                                  "system_use_type", New Guid("CCCCCCCC-FA1C-4398-9230-045D3CE59641"), "change_user_id", "admin"), MainFacility)
        pi.AddAddress(Common.Hash("party_id", id, "line_1", "1 Main St", "city", "Logan", "state", "UT", "zip", "84321", "change_user_id", "admin"))
        pi.AddPhoneNumber(Common.Hash("party_id", id, "ph_number", "435-555-0101", "change_user_id", "admin"))
        pi.AddEmail(Common.Hash("party_id", id, "email_address", "paul@example.org", "change_user_id", "admin"))
        Dim out As String = Folder & "pi" & code & "/"
        Directory.CreateDirectory(out)
        Try
            Dim exporter As New HTProgramInfoExporter(Main, MainFacility, "Main Facility", AdminId, 60)
            Dim stop_ex As Exception = Record.Exception(Sub() exporter.Export(out, False))
            Assert.IsType(Of NotSupportedException)(stop_ex)
            Assert.Contains("""" & code & """,""Pedi"",""Paul"","""",""1 Main St"","""",""Logan"",""UT"",""84321"",""435-555-0101"","""",Y,0,""paul@example.org"",",
                            File.ReadAllText(out & "Pednames.txt"))
        Finally
            pi.DeletePerson(id)
        End Try
    End Sub
End Class
