' Closes out a merge batch, either on abort or at the normal end, and then post-processes the
' merged babies. CleanUpMergeProcess commits match candidates and match history, closes the
' history record, then runs babies through MCR generation, contact updates and protocol
' transitions. After that it finishes the batch record and closes the log. ProcessMergedBabies
' reads a batch's babies from the merge database and passes each one to ProcessMergedBaby, which
' needs InitBLPostProcessingObjects to have created the MCR, protocol and contact objects first.
' ProcessMergedBabies releases those objects when it ends. The remaining helpers clear or select
' rows in the cached merge dataset mdsMerge and load the per-view SQL command rows.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.Exceptions

Partial Public Class Merger
#Region " Class Vars "

  'fill in when start of merge for faster processing

  'allows faster processing by saving the commands at merge start, then executing multiple times

  'statistics counters
#End Region

  'passed in from the gui

#Region " Processing "

  ''' <summary>
  ''' Sets the result to UserAbortedBecauseOfError first, runs the queued SQL for the view that was
  ''' stopped, then closes the history record. It always returns True.
  ''' </summary>
  Public Function AbortMerge(ByVal intMergeViewID As Short, ByVal strMergeViewName As String) As Boolean
    Dim Ex As Exception

    mCurrentMergeResult = BatchStatus.UserAbortedBecauseOfError

    LogMessage("Merge Aborted", "Stopped on " & strMergeViewName & " cleaning up...")
    ExecuteSQLQueue(intMergeViewID)
    Try
      ' Any failure here is discarded, so the abort still logs its finish and raises MergeAborted.
      FinishMergeHistoryRecord()
    Catch Ex
    End Try

    LogMessage("Merge Aborted", "Done cleaning up")
    If mblnCaptureEvents Then RaiseEvent MergeAborted()
    Return True
  End Function

  Private Function CleanUpMergeProcess(ByVal blnPurgeOkRows As Boolean) As Merger.BatchStatus
    ' Passes RowSkipped, so the status test below takes the batch-wide path and the empty key set
    ' is never read.
    Return CleanUpMergeProcess(blnPurgeOkRows, MergeRowStatus.RowSkipped, New Common.HTKeySet)
  End Function

  'to be called at the end of the merge
  Private Function CleanUpMergeProcess(ByVal blnPurgeOkRows As Boolean, ByVal msSingleRowStatus As MergeRowStatus, _
                                       ByVal ksSingleRow As Common.HTKeySet) As Merger.BatchStatus
    ' The steps run in this order: match candidates and history are committed and the history
    ' record closed before any baby is post-processed. The batch record is finished after
    ' post-processing and purging, and the log file is closed last.
    Dim p, q As Integer
    Dim mvType As MergeViews
    Dim blnMatchedInPass2 As Boolean

    Try
      ' A missing row or a concurrency conflict is ignored without logging. Any other failure is
      ' logged and cleanup goes on.
      mdsMerge.UpdateMatch_Candidate(mstrCurrentUserName, MergeConnectionTimeout)
    Catch ex As DBNonExistantRowException
      'the row is gone, nothing to commit
    Catch ex As DBConcurrencyException
      'no good, other site using this
    Catch ex As Exception
      LogMergeError("Cannot commit Match Candidates" _
                    , 0, ex.Message)
    End Try
    CommitMatchHistory()

    ' A merge still marked in progress had no failure recorded, so it becomes a success. Error and
    ' abort results are kept as they are.
    If mCurrentMergeResult = BatchStatus.MergeInProgress Then mCurrentMergeResult = BatchStatus.MergeSuccessfulNoProblems
    Try
      If FinishMergeHistoryRecord() = BatchStatus.NoRowsToMerge Then
        LogMergeError("Could not finish process id= " & mgidCurrentMergeHistoryID.ToString, 0, "N-A")
      End If
    Catch ex As Exception
      LogMergeError("Cannot finish history record.", 0, ex.Message)
    End Try
    mblnCountsAreFresh = False

    blnMatchedInPass2 = False
    LogMessage("Merge Ended", mCurrentMergeResult.ToString)
    Dim blnProcessedMatched, blnProcessedNoMatch As Boolean
    blnProcessedMatched = False
    blnProcessedNoMatch = False
    ' When a single row was merged as Matched or NoMatchFoundAdded, only that baby is
    ' post-processed. Otherwise the per-view counters decide which batch-wide passes run. For
    ' example, a matched count of 3 on one view with every added count at 0 runs only the Matched
    ' pass.
    If Not (msSingleRowStatus = MergeRowStatus.Matched OrElse _
      msSingleRowStatus = MergeRowStatus.NoMatchFoundAdded) Then
      ' Each loop checks the MergeViews values in turn and stops at the first view with a nonzero
      ' count. mvType is used only for its enum type.
      For p = 0 To System.Enum.GetValues(mvType.GetType).Length - 1
        If lngViewMatchedCount(CInt(System.Enum.GetValues(mvType.GetType)(p))) > 0 Then
          blnProcessedMatched = True
          Exit For
        End If
      Next
      For q = 0 To System.Enum.GetValues(mvType.GetType).Length - 1
        If lngViewAddedCount(CInt(System.Enum.GetValues(mvType.GetType)(q))) > 0 Then
          blnProcessedNoMatch = True
          Exit For
        End If
      Next
      If blnProcessedMatched Then
        ProcessMergedBabies(MergeRowStatus.Matched, mBatch.GetBatchID)
        ' Set when either pass runs. It gates the conversion protocol change and
        ' PostProcessConversion below.
        blnMatchedInPass2 = True
      End If
      If blnProcessedNoMatch Then
        ProcessMergedBabies(MergeRowStatus.NoMatchFoundAdded, mBatch.GetBatchID)
        ' Rows added as new babies are purged right after their own post-processing. Other rows
        ' wait for the purge after the manual-data check.
        If blnPurgeOkRows Then DeleteMergeData(mBatch.GetBatchID, MergeRowStatus.NoMatchFoundAdded)
        blnMatchedInPass2 = True
      End If

    Else
      ' On the single-row path, blnMatchedInPass2 stays False, so the conversion steps below do
      ' not run.
      ProcessMergedBaby(ksSingleRow(0))
    End If

    'a conversion moves the babies of the facility to the merge protocol
    If MergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB AndAlso blnMatchedInPass2 Then
      ' ProcessMergedBabies drops the protocol engine when it finishes, so it may need to be
      ' created again here.
      If mProtocolEngine Is Nothing Then
        mProtocolEngine = New BabyTransitions(mstrCandidateConnect, mstrCurrentUserName, intCandidateConnectionTimeout)
      End If
      mProtocolEngine.ChangeProtocolUsedForBabiesAtFacility(mgidMergingFacility, mgidProtocol, New Date(1990, 1, 1), False, -1)
    End If

    LogMessage("Post-processing Complete", "None")
    If mCurrentMergeResult = BatchStatus.MergeSuccessfulNoProblems Then
      ' Only a clean success is checked for pending manual work. Waiting-for-resolution or unknown
      ' codes downgrade the result to WaitingForManualResolution. Any other answer deletes the
      ' batch's remaining rows, with -1 as the status argument, when purging was requested.
      Select Case ManualDataIsWaiting("")
        Case BatchStatus.WaitingForManualResolution, BatchStatus.UnknownCodesExist
          mCurrentMergeResult = BatchStatus.WaitingForManualResolution
        Case Else
          If blnPurgeOkRows Then DeleteMergeData(mBatch.GetBatchID, -1)
      End Select
    End If

    If MergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB AndAlso blnMatchedInPass2 Then PostProcessConversion()
    ' The batch record gets the final result, including any downgrade above. A False return is
    ' only logged.
    If Not mBatch.FinishWorkOnBatch(mBatch.GetBatchID, mCurrentMergeResult, 0, 0, _
                                    mgidMergingFacility, mAssociation_Method) Then _
      LogMergeError("Could not finish batch record", 0, "N-A")
    ' For upstream transfer levels, the batch's data source is shared with the merging facility. A
    ' failure is logged and does not change the result.
    If MergingLevel = MergeLevel.HT3X_Upstream_Transfer_Data OrElse MergingLevel = MergeLevel.HT4X_Upstream_Transfer_Data Then
      If Not mdsMerge Is Nothing Then
        Try
          mdsMerge.ShareBatchDataSourceWithFacility(BatchID, mgidMergingFacility)
        Catch ex As Exception
          LogMergeError("Could not share the batch's data source with the facility", 0, ex.Message)
        End Try
      End If
    End If

    ' Closed last, so the batch and sharing errors above are still written to it.
    CloseLogFile()
    Return mCurrentMergeResult
  End Function

  ''' <summary>
  ''' For levels other than conversion, returns True without doing any work. For a conversion,
  ''' returns False unless the merge is still in progress, translation leaves it in progress, and
  ''' BulkInsertBatchData does not return ErrorOccured. For example, a conversion whose result is
  ''' already ErrorOccured returns False.
  ''' </summary>
  Private Function BulkInsertConversionData() As Boolean
    Dim strProblemData As String
    Dim ex As Exception

    If mCurrentMergeResult = BatchStatus.MergeInProgress AndAlso _
       MergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then

      strProblemData = ""
      Try
        mCurrentMergeResult = mdsMerge.TranslateCodeValuesForBatch(cnnHeavyDutyMerge, mBatch.GetBatchID(), mgidMergingFacility, 0, False, strProblemData, mAssociation_Method, mmlMergingLevel)
        ' strProblemData is filled by reference with the codes that could not be translated.
        ' Whether the merge continues depends only on the returned status.
        If strProblemData <> "" Then
          LogMergeError("Data waiting for resolution:", 0, strProblemData & " (codes) in main db")
        End If
      Catch ex
        LogMergeError("Could not translate bulk", 0, ex.Message)
        Return False
      End Try

      ' Any status other than MergeInProgress after translation stops before the bulk insert.
      If mCurrentMergeResult <> BatchStatus.MergeInProgress Then
        Return False
      Else
        ' The bulk insert's status replaces the merge result, and any status other than
        ' ErrorOccured returns True.
        mCurrentMergeResult = BulkInsertBatchData()
        If mCurrentMergeResult = BatchStatus.ErrorOccured Then Return False
        Return True
      End If
    Else
      If MergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
        Return False
      Else
        Return True
      End If
    End If
  End Function

#End Region

#Region " Class Level Support (Public) "

#Region "Low Level Business Logic"

  ''' <summary>
  ''' Creates each post-processing object only when it is absent, so repeated calls reuse the
  ''' existing ones. All three use the candidate connection, user name and timeout. The flag on the
  ''' protocol engine is set again on every call, even when the engine already existed.
  ''' </summary>
  Private Sub InitBLPostProcessingObjects()
    If mMCRs Is Nothing Then
      mMCRs = New MostConclusiveResults(mstrCandidateConnect, New Guid(mstrFacilityID), _
                                        HTBLSettings, mstrCurrentUserName, intCandidateConnectionTimeout)
    End If
    If mProtocolEngine Is Nothing Then
      mProtocolEngine = New BabyTransitions(mstrCandidateConnect, mstrCurrentUserName, intCandidateConnectionTimeout)
    End If
    '' echo 4.1 MER-34 Prod error.  Just baby transitions does not have secfac information.
    mProtocolEngine.LoadRecommendedActionTemplates = False
    If mContacts Is Nothing Then
      mContacts = New Contacts(mstrCandidateConnect, mstrCurrentUserName, intCandidateConnectionTimeout)
    End If
  End Sub

  ''' <summary>
  ''' Counts the matching babies for progress reporting, then streams rows from procMergedbabySelect
  ''' into one DataRow that is reused for each baby. A failure for one baby is logged and the loop
  ''' moves to the next. A failure outside the loop ends the pass early.
  ''' </summary>
  Protected Sub ProcessMergedBabies(ByVal intMergeStatus As MergeRowStatus, ByVal gidBatchId As Guid)
    Dim gidBabyProtocol As Guid
    'this was changed to be a direct call to the sql table that merge fills in
    'significantly sped up the dll for recent merges.
    Dim MergeCnn As New SqlClient.SqlConnection(MergeConnectString(True))
    Dim cmdLecommand As New SqlClient.SqlCommand
    Dim recReader As SqlClient.SqlDataReader = Nothing
    Dim blnHasroWS As Boolean

    Dim strTrackingStatus, strResponsibleFacility As String
    Dim row As DataRow
    Dim currentrow As Int64
    Dim totalbaby As Int64

    'we only do object processing now, may not need this
    InitBLPostProcessingObjects()
    ' Also creates mdsMerge when it is missing, so the cached dataset exists and is empty before
    ' processing starts.
    ClearAllCachedMergeRows()

    Try
      Dim scrollmerge As DsMergeViews.Merge_ViewRow = mdsViews.Merge_View.Select("id = " & CStr(3))(0)

      cmdLecommand.Connection = MergeCnn
      cmdLecommand.CommandType = CommandType.Text
      ' The command timeout is taken from the connection's connect timeout.
      cmdLecommand.CommandTimeout = MergeCnn.ConnectionTimeout
      Dim adapter As New SqlDataAdapter
      Dim ds As New DataSet

      MergeCnn.Open()
      'get the total count

      cmdLecommand.CommandText = "select count(*) from " & MergeDatabaseName & _
        "..baby where " & MergeDatabaseName & "..baby.batch_id = '" & gidBatchId.ToString & "'" & _
        " and " & MergeDatabaseName & "..baby.merge_status=" & CStr(intMergeStatus)
      adapter.SelectCommand = cmdLecommand
      adapter.Fill(ds)
      ' This count is used only as the total in BabyTransitionProcessed. If the rows change before
      ' the procedure runs, currentrow can end up different from totalbaby.
      totalbaby = CType(ds.Tables(0).Rows(0).Item(0), Int64)
      adapter.Dispose()

      cmdLecommand.CommandText = "exec procMergedbabySelect '" & gidBatchId.ToString & "'," & CStr(intMergeStatus) & ""
      recReader = cmdLecommand.ExecuteReader
      blnHasroWS = True
      currentrow = 0
      ' The first Read happens before the table schema is built. Inside the loop, the current
      ' record is copied and then the reader advances. With two rows: Read gives True, row 1 is
      ' copied and Read gives True; row 2 is copied and Read gives False; row 2 is still processed
      ' before the loop ends.
      blnHasroWS = recReader.Read
      Dim t1 As DataTable = Common.CreateDataTableFromReader(recReader)
      row = t1.NewRow()
      Do While blnHasroWS

        currentrow += 1
        Common.GetDataRowValuesFromReader(recReader, row)
        blnHasroWS = recReader.Read

        Try
        strTrackingStatus = row("tracking_status").ToString
        strResponsibleFacility = row("responsible_facility").ToString
        gidBabyProtocol = row("protocol_used")

        ' Tracking status and responsible facility may arrive as codes instead of GUID strings,
        ' and they are translated in place. If a value is still not a GUID, New Guid throws below
        ' and the catch logs it against this baby.
        If Not Common.IsStringGuid(strTrackingStatus) Then TranslateCodeValuesForField("tracking_status", strTrackingStatus, strTrackingStatus, 3, True, False)
        If Not Common.IsStringGuid(strResponsibleFacility) Then TranslateCodeValuesForField("responsible_facility", strResponsibleFacility, strResponsibleFacility, 3, True, False)

          ProcessMergedBaby(row("id"), New Guid(row("baby_state").ToString), New Guid(strTrackingStatus), New Guid(strResponsibleFacility), gidBabyProtocol)

          ' Reports a 1-based position against the precounted total.
          If mblnCaptureEvents Then RaiseEvent BabyTransitionProcessed(currentrow, totalbaby)

        Catch ex As Exception
          LogMergeError("Could not process merged babies", 3, "baby_id = " & row("id").ToString & " ex=" & ex.Message)
        End Try
      Loop
      ' Closed here on success. Finally also closes the connection when an exception left it open.
      MergeCnn.Close()

    Catch ex As Exception
      LogMergeError("Could not process merged babies", 3, ex.Message)
      Exit Sub

    Finally
      If Not recReader Is Nothing _
            AndAlso Not recReader.IsClosed Then recReader.Close()
      If Not MergeCnn Is Nothing _
          AndAlso Not MergeCnn.State = ConnectionState.Closed Then
        MergeCnn.Close()
      End If
      recReader = Nothing
      MergeCnn = Nothing
      ' Released on every exit path, so the next caller must run InitBLPostProcessingObjects
      ' again.
      mMCRs = Nothing
      mProtocolEngine = Nothing
      mContacts = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Reads one baby's state by id and processes it only when exactly one row comes back. A baby
  ''' that is not found is skipped without a log entry. With no Catch, query exceptions propagate
  ''' after the Finally cleanup.
  ''' </summary>
  Private Sub ProcessMergedBaby(ByVal gidBabyID As Guid)
    'reads the baby's state from the merge database, then processes the single baby
    Dim gidBabyProtocolState, gidBabyTrackingStatus, gidBabyProtocol, gidResponsibleFacility As Guid
    Dim strSQl As String
    Dim DA As System.Data.SqlClient.SqlDataAdapter
    Dim DS As System.Data.DataSet
    Dim Conn As System.Data.SqlClient.SqlConnection
    Dim Comm As System.Data.SqlClient.SqlCommand
    Dim blnBabyFound As Boolean

    strSQl = "select id,baby_state,tracking_status,responsible_facility,protocol_used from baby where id = '" _
      & gidBabyID.ToString & "'"
    DA = New System.Data.SqlClient.SqlDataAdapter
    DS = New System.Data.DataSet
    Conn = New SqlClient.SqlConnection(Me.MergeConnectString(False))
    Comm = New System.Data.SqlClient.SqlCommand(strSQl, Conn)
    Try
    Conn.Open()
    Comm.CommandText = strSQl
    DA.SelectCommand = Comm
    DA.Fill(DS)
    blnBabyFound = False
    If DS.Tables.Count = 1 AndAlso DS.Tables(0).Rows.Count = 1 Then
      blnBabyFound = True
      ' Columns are read by position in the select list: 1 is baby_state, 2 tracking_status, 3
      ' responsible_facility and 4 protocol_used.
      gidBabyProtocolState = DS.Tables(0).Rows(0).Item(1)
      gidBabyTrackingStatus = DS.Tables(0).Rows(0).Item(2)
      gidResponsibleFacility = DS.Tables(0).Rows(0).Item(3)
      gidBabyProtocol = DS.Tables(0).Rows(0).Item(4)
    End If
    Finally
    DA.Dispose()
    If Not Conn Is Nothing _
       AndAlso Not Conn.State = ConnectionState.Closed Then
      Conn.Close()
    End If
    Comm.Dispose()
    End Try
    Conn = Nothing

    If blnBabyFound Then
      ' Called because ProcessMergedBabies may have released the objects this overload uses.
      Call InitBLPostProcessingObjects()
      Call ProcessMergedBaby(gidBabyID, gidBabyProtocolState, gidBabyTrackingStatus, gidResponsibleFacility, gidBabyProtocol)
    End If
  End Sub

  ''' <remarks>this is the original code that processed a single baby
  ''' </remarks>
  Private Sub ProcessMergedBaby(ByVal gidBabyID As Guid, ByVal gidBabyProtocolState As Guid, _
                                ByVal gidBabyTrackingStatus As Guid, ByVal gidResponsibleFacility As Guid, _
                                ByVal gidBabyProtocol As Guid)
    ' Needs mMCRs, mContacts and mProtocolEngine to exist. The work runs only when MCR generation
    ' succeeds. Contacts and hearing-disposition MCRs are refreshed first, then PostProcessBaby
    ' runs twice around the transition step, with True and then False as its fourth argument.
    ' Classifications are updated last.
    Dim blnSetBab As Boolean
    Dim strDup As String = ""

    'First step gen a new set of MCRs
    If mMCRs.GenerateMCRsForBaby(gidBabyID, strDup) Then
      mContacts.UpdateContactComputedDataForBabyContacts(gidBabyID)
      mMCRs.UpdateHearingDispositionMCRs(gidBabyID)
      mProtocolEngine.PostProcessBaby(gidBabyID, gidBabyProtocolState, gidBabyTrackingStatus, True, _
                                            ProcessAutoRisks, mblnCentralizedDatabase)
      ' Auto transitions are taken only for babies in progress or with completed tracking, and
      ' only when SetCurrentBaby succeeds. Engine errors are logged and processing goes on.
      If gidBabyTrackingStatus.Equals(gidInProgress) OrElse _
        gidBabyTrackingStatus.Equals(gidCompletedTracking) Then
        blnSetBab = mProtocolEngine.SetCurrentBaby(gidBabyID, gidBabyProtocolState, gidBabyTrackingStatus)
        If blnSetBab Then
          mProtocolEngine.TakeAutoTransitions()
          If mProtocolEngine.ErrorsExist Then
            LogMergeError("Error occured on ProcessMergedBaby: ", 3, mProtocolEngine.Messages)
          End If
        End If
      End If
      mProtocolEngine.PostProcessBaby(gidBabyID, gidBabyProtocolState, gidBabyTrackingStatus, _
                                      False, ProcessAutoRisks, mblnCentralizedDatabase)

      mProtocolEngine.UpdateBabyClassifications(gidBabyID, gidBabyProtocol)
    Else
      ' GenerateMCRsForBaby reports its failure reason through strDup. A missing baby is not
      ' logged; every other reason is.
      If strDup <> "NONEXISTANT BABYID" Then
        LogMergeError("Could not gen MCRS.", 3, strDup)
      End If
    End If
  End Sub

#End Region

  ''' <summary>
  ''' Creates the merge dataset when it is missing, with constraints not enforced. Then it empties
  ''' every table while keeping each table's columns.
  ''' </summary>
  Public Sub ClearAllCachedMergeRows()
    Dim dt As DataTable
    If mdsMerge Is Nothing Then
      mdsMerge = New HT4MergeDataSet(MergeConnectString(False), HT4MergeDataSet.State.Merge, intMergeConnectionTimeout)
      mdsMerge.EnforceConstraints = False
    End If
    For Each dt In mdsMerge.Tables
      dt.Rows.Clear()
    Next
  End Sub


  'better than the older code, but still assumes the user knows the merge table
  Public Function SelectCachedRows(ByVal basetablename As String, ByVal filter As String, _
    ByVal sort As String) As DataRow()
    Try
      ' A bad filter or an unknown table name is logged, and the method returns Nothing.
      Return mdsMerge.Tables(basetablename).Select(filter, sort, DataViewRowState.CurrentRows)
    Catch ex As Exception
      LogMergeError("cannot select cached rows ", 0, "from " & basetablename & " ex=" & ex.Message)
    End Try

    Return Nothing
  End Function

  Public Sub ClearCachedRows(ByVal basetablename As String, ByVal filter As String)
    Dim rows() As DataRow
    Dim ctr As Integer
    If Not (mdsMerge Is Nothing) Then
      ' Matching rows are collected first and then removed one by one.
      rows = SelectCachedRows(basetablename, filter, "")
      For ctr = 0 To rows.Length - 1
        mdsMerge.Tables(basetablename).Rows.Remove(rows(ctr))
      Next
    End If
  End Sub

  Public Sub ClearCachedRowsForParent(ByVal pk As Common.HTKeySet, ByVal mv As DataAccess.DsMergeViews.Merge_ViewRow)
    'Complete workhorse
    Dim mvrDS As DsMergeViews.Merge_View_DependencyRow()
    Dim mvR As DsMergeViews.Merge_ViewRow
    Dim pkDep As Common.HTKeySet
    Dim pkNext As Common.HTKeySet
    Dim rows() As DataRow
    Dim i As Int16
    Dim j As Integer

    ' For each view that depends on mv, except the change log, the filter matches the dependent's
    ' for_key column to the parent's prim_key value. Each matching cached row has its own
    ' dependents cleared recursively before it is removed, so the deepest rows go first. Errors
    ' are logged under the parent view's id.
    mvrDS = GetDependantViews(mv.ID, False)
    Try

      For i = 0 To mvrDS.Length - 1
        mvR = Merge_ViewDataRow(mvrDS(i).view_id)
        If Not mvR Is Nothing AndAlso mvR.ID <> MergeViews.Change_log Then
          pkNext = New Common.HTKeySet
          pkDep = New Common.HTKeySet(mvR.primary_keys)
          'select the dependant rows by the parent's key values
          pkNext.AddKeySet(mvrDS(i).for_key, pk.ItemByKeyName(mvrDS(i).prim_key))
          rows = mdsMerge.Tables(GetBaseDataBaseTableName(mvR, True)).Select(pkNext.GetQueryString(True, ""), "", DataViewRowState.CurrentRows)
          For j = 0 To rows.Length - 1
            'load the dependant row's keys, clear its own dependants, then remove it
            pkDep.GetValuesFromRow(rows(j))
            ClearCachedRowsForParent(pkDep, mvR)
            mdsMerge.Tables(GetBaseDataBaseTableName(mvR, True)).Rows.Remove(rows(j))
            rows(j) = Nothing
          Next
        End If
      Next
    Catch ex As Exception
      LogMergeError("Cannot clear cache deps for " & mv.view_name, CShort(mv.ID), ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Example: "SELECT a FROM t" with preface "t." finds FROM at position 10 and returns "SELECT a
  ''' ,t.merge_status FROM t". Both searches ignore case, only the first FROM is used, and with no
  ''' FROM the input is returned unchanged.
  ''' </summary>
  Public Function InsertMergeStatusColumn(ByVal strInputSQL As String, _
        ByVal strBaseTableNamePreface As String) As String
    'if it selects " * " leave it as it is,
    'else insert the merge status column just before the FROM
    Dim strNewSQL As String
    Dim lngPosition As Short

    lngPosition = InStr(strInputSQL, " * ", CompareMethod.Text)

    'assumes there are no subqueries or other weirdness.
    If lngPosition > 0 Then
      'SELECT * already returns all columns
      Return strInputSQL
    Else
      lngPosition = InStr(strInputSQL, "FROM ", CompareMethod.Text)
      If lngPosition < 1 Then
        Return strInputSQL
      Else
        strNewSQL = strInputSQL.Substring(0, lngPosition - 1) & "," & strBaseTableNamePreface & "merge_status "
        Return strNewSQL & strInputSQL.Substring(lngPosition - 1)
      End If
    End If
  End Function

  ''' <summary>
  ''' Clears the three command fields, then loads the view's insert, update and delete command rows,
  ''' each sorted by command_order, so they can be run many times during the merge.
  ''' </summary>
  Private Sub PrepareCommandTexts(ByVal intMergeViewID As Integer)
    mdrwInsertText = Nothing
    mdrwUpdateText = Nothing
    mdrwDeleteText = Nothing

    mdrwInsertText = mdsViews.Merge_View_SQLCommand.Select("command_type = 'I' and view_id = " & intMergeViewID.ToString, "command_order")
    mdrwUpdateText = mdsViews.Merge_View_SQLCommand.Select("command_type = 'U' and view_id = " & intMergeViewID.ToString, "command_order")
    mdrwDeleteText = mdsViews.Merge_View_SQLCommand.Select("command_type = 'D' and view_id = " & intMergeViewID.ToString, "command_order")

  End Sub

#End Region
#Region " Class Level Support (Private) "


#End Region
End Class
