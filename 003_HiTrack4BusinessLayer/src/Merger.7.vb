' Handles the manual, one-row merge actions started by a user: merging a grid row into a view,
' merging a subject from a loaded match candidate, and deleting a merge row. It also keeps the
' bookkeeping those actions share, which is the per-view added and matched counts, the merge
' history record, the merge report, and the status-count datasets. Both manual merges call
' PrepareForMergeProcess first and go on only on MergeInProgress. They then hand the row to
' SubjectRowMerger and map the BatchStatus from CleanUpMergeProcess back to a MergeRowStatus. SQL
' built along the way goes into a queue through AddCommandToSQLQueue, and ExecuteSQLQueue runs it.
' When a manual merge fails, it sets mCurrentMergeResult to ErrorOccured and calls
' FinishMergeHistoryRecord before it returns.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.DataAccess.DsMergeViews
Partial Public Class Merger

#Region "Members"
#Region "private memebers"

#End Region
#Region "Protected Members"


#End Region

#End Region

#Region "Interface"
#Region "Public Sub"
    ''' <summary>
    ''' Merges one grid row into a view, either by matching it or by forcing a new row. On success
    ''' or waiting-for-resolution it marks drwMerge deleted so it drops out of the caller's grid.
    ''' Every failure returns MergerErrorOccurred, except UnknownCodes and the row status returned
    ''' by a failed row merge.
    ''' </summary>
    Public Function ManualMergeSingleRowIntoView(ByVal gidBatchId As Guid _
             , ByVal drwMerge As DataRow _
             , ByVal intMergeViewID As Integer _
             , ByVal blnForceNewRow As Boolean _
             , ByVal intMergeLevel As Short _
             , ByRef strMessage As String) As MergeRowStatus

        ' A merge already running for the facility skips the row without error. Only MergeInProgress
        ' lets the merge go on, and any other status fails before any row work starts.
        Select Case PrepareForMergeProcess(gidBatchId, intMergeLevel, strMessage)
            Case BatchStatus.FacilityAlreadyMerging
                Return MergeRowStatus.RowSkipped
            Case BatchStatus.MergeInProgress
            Case Else
                Return MergeRowStatus.MergerErrorOccurred
        End Select

        Dim drwMergeView As Merge_ViewRow, MergeStatus As MergeRowStatus
        Dim lngMatchCandidateID As Long = 0
        Dim smerge As SubjectRowMerger
        Dim hKeys As Common.HTKeySet, mkMatch As MergeKeyMatch
        Dim mrStatus As MergeRowStatus
        Dim strUpdateSQLForStatus As String
        Dim blnOKToCleanUp As Boolean, blnMatched As Boolean
        Dim cstatus As BatchStatus
        Try

            ' Select returns an array, so an unknown view ID makes (0) throw. The Catch turns that
            ' into MergerErrorOccurred.
            drwMergeView = DirectCast(mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)(0), Merge_ViewRow)
            smerge = New SubjectRowMerger(Me, mblnCaptureEvents)
            ' 4/1/2011
            ' Must get the instance to merge.
            ' Was using drwMerge and getting the GUID could be reused after going to the next page.

            hKeys = New Common.HTKeySet(drwMergeView.primary_keys)
            ' The first key value is later cast to a Guid and used as the object id, so the view's
            ' first primary key must hold a Guid.
            hKeys.GetValuesFromRow(drwMerge)

            ' Passing -1 makes the statement carry the literal text XXX where the status value
            ' goes. The string is handed to UpdateMergeStatus below together with the real status.
            strUpdateSQLForStatus = GetUpdateStrForMergeStatus(drwMergeView, -1, hKeys)

            '1/28/2011 Make sure that the Object is not already a candidate from somewhere else!
            'Impossible for this to happen if we are forcing a new row.
            If Not ClearObjectCandidates(CType(hKeys(0), Guid), drwMergeView.ID, False) Then
                mCurrentMergeResult = BatchStatus.ErrorOccured
                FinishMergeHistoryRecord()
                Return MergeRowStatus.MergerErrorOccurred
            End If

            ' Loads all code tables when none are loaded yet. Otherwise it only switches the code
            ' translation mappings to this view.
            If mdsCodeValues Is Nothing OrElse mdsCodeValues.Tables.Count = 0 Then
                LoadCodeTableValues(True, False)
            Else
                SetCodeTranslationMappingsForView(intMergeViewID)
            End If

            FillMergeDataSetDependencies(hKeys, drwMergeView, "")
            mkMatch = Nothing

            ' LoadParentMatch supplies the match key of the row's parent, or Nothing when no
            ' parent match applies.
            MergeStatus = smerge.ExecuteMergeForRow(drwMergeView, drwMerge, mkMatch, LoadParentMatch(drwMerge, drwMergeView), blnForceNewRow)
            If MergeStatus <> MergeRowStatus.MergerErrorOccurred Then
                ' The counts are indexed by view ID. An added row goes into the added tally and
                ' every other non-error outcome into the matched tally here.
                IncrementCounts(intMergeViewID, MergeStatus <> MergeRowStatus.NoMatchFoundAdded)

                ' Waiting parents are released only when the row really matched or was added.
                ' Other non-error outcomes still get their merge status written and the queue
                ' flushed.
                blnOKToCleanUp = (MergeStatus = MergeRowStatus.Matched Or MergeStatus = MergeRowStatus.NoMatchFoundAdded)

                If blnOKToCleanUp Then
                    Me.MarkWaitingParentsAsReadyToBeCleanedUp(hKeys, drwMergeView)
                End If
                Me.UpdateMergeStatus(drwMergeView, MergeStatus, hKeys, strUpdateSQLForStatus)
                ' Runs the queued SQL, including the candidate delete and the merge status update,
                ' before cleanup starts.
                ExecuteSQLQueue(0)

                ' The status passed to cleanup follows what the caller asked for, not MergeStatus.
                ' A forced new row counts as added, and anything else counts as matched.
                If blnForceNewRow Then
                    mrStatus = MergeRowStatus.NoMatchFoundAdded
                Else
                    mrStatus = MergeRowStatus.Matched
                End If
                blnMatched = True
                ' When converting into a blank database, cleanup is told the row did not match.
                ' Any match or add sets the batch result to WaitingForManualResolution.
                If intMergeLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
                    blnMatched = False
                    If MergeStatus = MergeRowStatus.Matched Or MergeStatus = MergeRowStatus.NoMatchFoundAdded Then
                        mCurrentMergeResult = BatchStatus.WaitingForManualResolution
                    End If
                End If
                ' CleanUpMergeProcess gives the batch-level outcome, and the branches below map it
                ' to the row status returned to the caller.
                cstatus = CleanUpMergeProcess(blnMatched, mrStatus, hKeys)
                If cstatus = BatchStatus.MergeSuccessfulNoProblems Then
                    ' The grid row is removed only on these two outcomes. On the error outcomes it
                    ' stays for the user to retry.
                    drwMerge.Delete()
                    If blnForceNewRow Then
                        Return MergeRowStatus.NoMatchFoundAdded
                    Else
                        Return MergeRowStatus.Matched
                    End If
                ElseIf cstatus = BatchStatus.WaitingForManualResolution Then
                    drwMerge.Delete()
                    Return MergeRowStatus.WaitingForManualResolution
                ElseIf cstatus = BatchStatus.NoRowsToMerge Then
                    Return MergeRowStatus.MergerErrorOccurred
                ElseIf cstatus = BatchStatus.UnknownCodesExist Then
                    Return MergeRowStatus.UnknownCodes
                ElseIf cstatus = BatchStatus.BadConnections OrElse _
                        cstatus = BatchStatus.ErrorOccured OrElse _
                        cstatus = BatchStatus.UserAbortedBecauseOfError OrElse _
                        cstatus = BatchStatus.MergeInProgress Then
                    Return MergeRowStatus.MergerErrorOccurred
                End If

            Else
                ' The failed row status goes back both as its enum name in strMessage and as the
                ' return value.
                strMessage = MergeStatus.ToString
                mCurrentMergeResult = BatchStatus.ErrorOccured
                FinishMergeHistoryRecord()
                Return MergeStatus
            End If

        Catch ex As Exception
            ' Any exception, including an unknown view ID, is logged against the view and closes
            ' the history record as an error.
            LogMergeError("could not merge single row", CShort(intMergeViewID), ex.Message)
            strMessage = ex.Message
            mCurrentMergeResult = BatchStatus.ErrorOccured
            FinishMergeHistoryRecord()
            Return MergeRowStatus.MergerErrorOccurred
        End Try
    End Function
    ''' <summary>
    ''' Use this procedure if the user is manually updating a row in the data grid,
    ''' not storing candidate information.
    ''' </summary>
    ''' 
    Private Function LoadParentMatch(ByVal childrow As DataRow, ByVal mv As Merge_ViewRow) As MergeKeyMatch
        Dim strSQL As String = String.Empty
        Dim mkMatch As MergeKeyMatch
        Dim hkMatchKeys As Common.HTKeySet = New Common.HTKeySet
        Dim drParent As Merge_ViewRow
        ' Walks the parent views of mv and returns the match key of the first parent that gives
        ' one. For each parent it loads the parent data keyed by the child's foreign-key value. If
        ' the parent row is cached, a prior match wins; otherwise the parent is taken to match
        ' itself. If the parent row is not cached, only a prior match is used.
        Dim drpd() As Merge_View_DependencyRow = GetParentViews(mv.ID, True, False)
        Dim hkFKeys As Common.HTKeySet, hKeys2 As Common.HTKeySet
        Dim drMatches() As DataRow
        Dim i As Short
        For i = 0 To drpd.Length - 1
            hkFKeys = New Common.HTKeySet(drpd(i).for_key) 'comes out looking like xx=si
            hkFKeys.GetValuesFromRow(childrow)

            drParent = Merge_ViewDataRow(drpd(i).dependant_on_view)
            hKeys2 = New Common.HTKeySet()
            ' This names the parent's primary key with the child's foreign-key value. For example,
            ' for_key parent_id and prim_key id, with the child holding parent_id G, give {id = G}
            ' and the filter id = 'G'.
            hKeys2.AddKeySet(drpd(i).prim_key, childrow.Item(drpd(i).for_key))
            If FillMergeDataSetDependencies(hKeys2, drParent, GetBaseDataBaseTableName(drParent, True)) = MergeRowStatus.Imported Then
                ' Only the first foreign-key value goes into the filter, quoted as a string.
                strSQL = drpd(i).prim_key & " = '" & hkFKeys(0).ToString & "'"
                drMatches = SelectCachedRows(GetBaseDataBaseTableName(drParent, True), strSQL, "")
                If drMatches.Length > 0 Then
                    If KeyPreviouslyMatched(CShort(drpd(i).dependant_on_view), hKeys2, hkMatchKeys) Then
                        mkMatch = New MergeKeyMatch(hKeys2, hkMatchKeys, CShort(drpd(i).dependant_on_view))
                    Else
                        ' With no earlier match, the match side is a copy of the source keys, so
                        ' the parent is treated as matching itself.
                        hkMatchKeys = hKeys2.Copy()
                        mkMatch = New MergeKeyMatch(hKeys2, hkMatchKeys, CShort(drpd(i).dependant_on_view))
                    End If
                    Return mkMatch
                Else
                    If KeyPreviouslyMatched(CShort(drpd(i).dependant_on_view), hKeys2, hkMatchKeys) Then
                        mkMatch = New MergeKeyMatch(hKeys2, hkMatchKeys, CShort(drpd(i).dependant_on_view))
                        Return mkMatch
                    End If
                End If
            End If

        Next
        ' Also reached when GetParentViews returns no parent views, because the loop body never
        ' runs.
        Return Nothing 'the parent is not matched and no match was found so no matchkey should be used.
    End Function
    ''' <summary>
    ''' Delete Merge Row
    ''' </summary>
    ''' <param name="dsMergeDataSetwithSingleMergeTableAndRow"></param>
    ''' <param name="intMergeViewID"></param>
    ''' <param name="blnCommitNow">flag for whether or not to update immediatley</param>
    ''' <param name="strMessage">message describing error condition</param>
    ''' <returns></returns>
    ''' <remarks>Do we commit the delete immediately?</remarks>
    Public Function DeleteMergeRow(ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, _
      ByVal intMergeViewID As Integer, ByVal blnCommitNow As Boolean, ByRef strMessage As String) As Boolean

        Dim drowMergeToDelete As DataRow
        Dim drwMergeView As Merge_ViewRow = Nothing
        drwMergeView = DirectCast(mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)(0), Merge_ViewRow)

        ' This lookup takes row 0 of the view's base table and sits outside any Try. A missing
        ' table or an empty table raises to the caller instead of returning False.
        drowMergeToDelete = dsMergeDataSetwithSingleMergeTableAndRow.Tables(GetBaseDataBaseTableName(drwMergeView, True)).Rows(0)
        Return DeleteMergeRow(drowMergeToDelete, intMergeViewID, blnCommitNow, strMessage)

    End Function

    ''' <summary>
    ''' Deletes the given row from the merge data and writes the delete to the database for the
    ''' current batch. It returns False only when an exception is thrown.
    ''' </summary>
    Public Function DeleteMergeRow(ByVal drwMergeToDelete As DataRow, _
    ByVal intMergeViewID As Integer, ByVal blnCommitNow As Boolean, ByRef strMessage As String) As Boolean

        Dim lngMatchCandidateID As Long = 0
        Dim arrDeleteRows() As DataRow
        Dim drwMergeView As Merge_ViewRow = Nothing
        Dim hTDeleteParams As Hashtable
        drwMergeView = DirectCast(mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)(0), Merge_ViewRow)
        hTDeleteParams = New Hashtable
        ' Used by UpdateWithParams below so the delete is written with the current batch id.
        hTDeleteParams.Add("batch_id", mBatch.GetBatchID)
        Dim hKeys As Common.HTKeySet, mkMatch As MergeKeyMatch
        Try
            hKeys = New Common.HTKeySet(drwMergeView.primary_keys)
            hKeys.GetValuesFromRow(drwMergeToDelete)
            ' Loads this key's rows into mdsMerge, so the Select on the next line can find the row
            ' to delete.
            FillMergeDataSetDependencies(hKeys, drwMergeView, "")

            arrDeleteRows = mdsMerge.Tables(GetBaseDataBaseTableName(drwMergeView, True)).Select(hKeys.GetQueryString(True, ""))
            ' Exactly one match is required. Zero or several matches set strMessage, but the
            ' function still returns True.
            If arrDeleteRows.Length = 1 Then
                ' For these views, references to the row are cascaded first, and then waiting
                ' parents are released.
                If drwMergeView.ID = MergeViews.System_Person OrElse _
                    drwMergeView.ID = MergeViews.Party OrElse _
                    drwMergeView.ID = MergeViews.Facility OrElse _
                    drwMergeView.ID = 32 OrElse _
                    drwMergeView.ID = 34 OrElse _
                    drwMergeView.ID = 36 Then

                    '2nd key = with Zero

                    Dim hkSetWithZeroForSecondKey As Common.HTKeySet = hKeys.Copy
                    Dim i As Integer
                    ' Every key is set to Guid.Empty, not only the second one. For example, a
                    ' two-key set {a, b} becomes {Empty, Empty}.
                    For i = 0 To hkSetWithZeroForSecondKey.KeyCount - 1
                        hkSetWithZeroForSecondKey(i) = System.Guid.Empty
                    Next
                    mkMatch = New MergeKeyMatch(hKeys, hkSetWithZeroForSecondKey, CShort(drwMergeView.ID))

                    'looks like cleaning up the Merge_view table is part of the CascadeForeignKeyChanges
                    CascadeForeignKeyChangesInMergeData(drwMergeView, mkMatch)
                    ' The cascade's queued SQL runs before parents are marked ready for cleanup.
                    ExecuteSQLQueue(0)
                    MarkWaitingParentsAsReadyToBeCleanedUp(hKeys, drwMergeView)
                End If
                ' The row is only marked deleted here. UpdateWithParams on the next line sends the
                ' delete for the base table.
                arrDeleteRows(0).Delete()
                mdsMerge.UpdateWithParams(hTDeleteParams, GetBaseDataBaseTableName(drwMergeView, True))
            Else
                strMessage = "Cannot find row to delete"
            End If

            Return True
        Catch ex As Exception
            LogMergeError("Cannot manually delete merge row", CShort(drwMergeView.ID), ex.Message)
            strMessage = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Merges a subject row into a chosen match candidate through SubjectRowMerger, then runs batch
    ''' cleanup. It returns the row status mapped from the cleanup result.
    ''' </summary>
    Public Function ManualMergeFromMatchCandidate(ByVal gidBatchId As Guid _
              , ByVal drwSubject As DataRow _
              , ByVal gidCandidateMatchID As Guid _
              , ByVal intMergeViewID As Integer _
              , ByVal intMergeLevel As Short _
              , ByRef strMessage As String _
              , ByVal UserSpecifiedOverwriteFields As Hashtable) As MergeRowStatus

        Select Case PrepareForMergeProcess(gidBatchId, intMergeLevel, strMessage)
            Case BatchStatus.FacilityAlreadyMerging
                Return MergeRowStatus.RowSkipped
            Case BatchStatus.MergeInProgress
            Case Else
                Return MergeRowStatus.MergerErrorOccurred
        End Select

        ' Candidates must have been loaded into mdsManualMergeCurrentCandidates before this call.
        If mdsManualMergeCurrentCandidates Is Nothing Then
            strMessage = "No candidates are loaded!"
            mCurrentMergeResult = BatchStatus.ErrorOccured
            FinishMergeHistoryRecord()
            Return MergeRowStatus.MergerErrorOccurred
        End If

        Dim drwMergeView As Merge_ViewRow = Merge_ViewDataRow(intMergeViewID)
        Dim smerge As SubjectRowMerger = New SubjectRowMerger(Me, mblnCaptureEvents)
        Dim hKey As Common.HTKeySet
        Dim mrStatus As MergeRowStatus
        hKey = Nothing 'Not sure at this point if we will know parent's key
        ' This call is outside the Try below, so an exception here reaches the caller. hKey goes
        ' in as Nothing and is later passed to cleanup.
        Dim mergestatus As MergeRowStatus = smerge.ManualMergeFromMatchCandidate(gidBatchId, drwSubject, gidCandidateMatchID, intMergeViewID, intMergeLevel, strMessage, UserSpecifiedOverwriteFields, hKey)

        Dim blnMatched As Boolean = True
        ' mergestatus is checked only at the conversion level. Cleanup below always runs and is
        ' always told Matched.
        If intMergeLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
            blnMatched = False
            If mergestatus = MergeRowStatus.Matched Then
                mCurrentMergeResult = BatchStatus.WaitingForManualResolution
            End If
        End If
        Try
            Dim cstatus As BatchStatus = CleanUpMergeProcess(blnMatched, MergeRowStatus.Matched, hKey)
            If cstatus = BatchStatus.MergeSuccessfulNoProblems Then
                'need to remove row from the original datagrid
                If Not drwSubject Is Nothing Then
                    drwSubject.Delete()
                End If
                mrStatus = MergeRowStatus.Matched
            ElseIf cstatus = BatchStatus.WaitingForManualResolution Then
                If Not drwSubject Is Nothing Then
                    drwSubject.Delete()
                End If
                mrStatus = MergeRowStatus.WaitingForManualResolution
            ElseIf cstatus = BatchStatus.NoRowsToMerge Then
                mrStatus = MergeRowStatus.MergerErrorOccurred
            ElseIf cstatus = BatchStatus.UnknownCodesExist Then
                mrStatus = MergeRowStatus.UnknownCodes
            ElseIf cstatus = BatchStatus.BadConnections OrElse _
                    cstatus = BatchStatus.ErrorOccured OrElse _
                    cstatus = BatchStatus.UserAbortedBecauseOfError OrElse _
                    cstatus = BatchStatus.MergeInProgress Then
                ' BatchStatus.FacilityAlreadyMerging Is commented out b/c this error should be caught before this process begins
                mrStatus = MergeRowStatus.MergerErrorOccurred
            ElseIf cstatus = BatchStatus.FacilityAlreadyMerging Then
                ' Here FacilityAlreadyMerging becomes WaitingForManualResolution. At the gate
                ' above, the same status becomes RowSkipped.
                mrStatus = MergeRowStatus.WaitingForManualResolution
            End If
            ' At the conversion level, a successful match is reported to the caller as waiting for
            ' manual resolution.
            If intMergeLevel = MergeLevel.Conversion_into_Blank_HT4_DB AndAlso _
               mrStatus = MergeRowStatus.Matched Then

                Return MergeRowStatus.WaitingForManualResolution
            End If

            Return mrStatus
        Catch ex As Exception
            LogMergeError("could not clean up merge process (from mc)", CShort(intMergeViewID), ex.Message)
            strMessage = ex.Message
            mCurrentMergeResult = BatchStatus.ErrorOccured
            FinishMergeHistoryRecord()
            Return MergeRowStatus.MergerErrorOccurred
        End Try

    End Function


    '2/15/2011 renamed RemoveObjectCandidate to ClearObjectCandidates
    ' 2/13/2011 renamed from RemoveCandidate to RemoveObjectCandidate
    '2/1/2011 removing candidates in a batch is obsolete
    Public Function ClearObjectCandidates(ByVal gidObjectId As System.Guid, ByVal intViewID As Integer, ByVal blnCommitNow As Boolean) As Boolean
        Dim DRs() As dsHT4Merge.Match_CandidateRow
        Dim I As Long
        Try
            ' In-memory candidates are touched only when the candidate dataset is loaded, and they
            ' are committed only when blnCommitNow is True. The database delete is always queued
            ' and runs when the SQL queue is next executed.
            If Not mdsManualMergeCurrentCandidates Is Nothing Then
                DRs = DirectCast(mdsManualMergeCurrentCandidates.Match_Candidate.Select("object_id = '" & gidObjectId.ToString & "' and view_id = " & intViewID.ToString), dsHT4Merge.Match_CandidateRow())
                For I = 0 To DRs.Length - 1
                    DRs(I).Delete()
                Next
                If blnCommitNow Then
                    mdsManualMergeCurrentCandidates.UpdateMatch_Candidate(mstrCurrentUserName, MergeConnectionTimeout)
                End If
            End If
            'Make sure we clean up the database also.
            AddCommandToSQLQueue(intViewID, "delete from match_candidate where object_id = '" & gidObjectId.ToString & "' and view_id = " & intViewID.ToString)
            Return True
        Catch ex As Exception
            ' The log records the object id and commit mode rather than the exception message.
            LogMergeError("Cannot clear candidates for object:", CShort(intViewID), gidObjectId.ToString & " " & IIf(blnCommitNow, "Committing Now", "Uncommited"))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds an update of merge_status for one row, limited to the current batch. For example,
    ''' table T, status 2 and batch B give: update T set merge_status = 2 where &lt;key filter&gt;
    ''' and batch_id = 'B'. A status of -1 puts the text XXX in place of the number.
    ''' </summary>
    Public Function GetUpdateStrForMergeStatus(ByRef drMV As Merge_ViewRow, ByVal intMergeStatus As Integer, ByVal kskeys As Common.HTKeySet) As String

        Dim blnMultiKeys As Boolean = False
        ' The multi-key flag is passed to GetQueryString only when the key set has more than one
        ' key.
        If kskeys.KeyCount > 1 Then
            blnMultiKeys = True
        End If
        Dim strSQL As String

        Dim StrTableName As String = GetBaseDataBaseTableName(drMV, False)
        If intMergeStatus = -1 Then
            strSQL = "update " & StrTableName & " set merge_status = XXX where " & kskeys.GetQueryString(blnMultiKeys, "")
        Else
            strSQL = "update " & StrTableName & " set merge_status = " & intMergeStatus.ToString & " where " & kskeys.GetQueryString(blnMultiKeys, "")
        End If

        strSQL &= " and batch_id = '" & mBatch.GetBatchID.ToString & "'"

        Return strSQL

    End Function

    ''' <summary>
    ''' Returns the lowercased primary-key column names of dt. Because ReDim takes an upper bound,
    ''' the array has one extra slot that stays Nothing: two key columns give three elements. A
    ''' table with no primary key gives one Nothing element.
    ''' </summary>
    Private Function GetKeyNames(ByRef dt As DataTable) As String()
        Dim c As Constraint
        Dim uc As UniqueConstraint
        Dim co As DataColumn()
        Dim strColumnNames(0) As String
        For Each c In dt.Constraints
            If TypeOf c Is UniqueConstraint Then
                uc = CType(c, UniqueConstraint)
                If uc.IsPrimaryKey Then
                    co = uc.Columns
                    ReDim strColumnNames(co.Length)
                    For i As Integer = 0 To co.Length - 1
                        strColumnNames(i) = co(i).ColumnName.ToLower
                    Next
                End If
            End If
        Next
        Return strColumnNames
    End Function

    ''' <summary>
    ''' Runs the post-conversion stored procedure for the merging facility, then rebuilds the
    ''' database indexes. Failures of either step are logged, not thrown.
    ''' </summary>
    Private Sub PostProcessConversion()
        Dim cnn As New SqlConnection(mstrCandidateConnect)
        Dim cmd As New SqlCommand("procPostProcessConversion", cnn)
        Dim strFailed As String
        cmd.CommandType = CommandType.StoredProcedure
        ' The timeout is raised only for short settings. For example, 300 becomes 3000 seconds,
        ' while 500 or more leaves the command's default timeout.
        If LongConnectionTimeOut < 500 Then
            cmd.CommandTimeout = LongConnectionTimeOut * 10
        End If
        cmd.Parameters.Add(New SqlParameter("@conversion_facility", mgidMergingFacility))
        cmd.Parameters.Add(New SqlParameter("@user_id", gidCurrentUser))
        cmd.Parameters.Add(New SqlParameter("@association_method", mAssociation_Method))
        Try
            If cnn.State = ConnectionState.Closed Then
                cnn.Open()
            End If
            cmd.ExecuteScalar()
        Catch ex As Exception
            LogMergeError("Could not post process conv", 0, ex.Message)
        Finally
            ' The connection is closed whether or not the procedure failed, and the index rebuild
            ' runs in either case.
            cnn.Close()
        End Try
        strFailed = ""
        If Not Common.RebuildDatabaseIndexes(mstrCandidateConnect, strFailed) Then
            LogMergeError("Could not rebuild indexes", 0, strFailed)
        End If
    End Sub
    ''' <summary>
    ''' Both count arrays are indexed directly by view ID, so an ID beyond the array length throws.
    ''' intViewID is not changed despite ByRef.
    ''' </summary>
    Public Sub IncrementCounts(ByRef intViewID As Integer, ByVal blnMatched As Boolean)

        'this has changed b/c all the views are loaded at once

        If blnMatched Then
            lngViewMatchedCount(intViewID) += 1
        Else
            lngViewAddedCount(intViewID) += 1
        End If
    End Sub
    Private Function BeginMergeHistoryRecord(ByRef PreExistingDate As DateTime, ByVal batch_id As Guid) As BatchStatus
        Try
            ' The new id is kept in mgidCurrentMergeHistoryID, which FinishMergeHistoryRecord
            ' needs. This method must therefore run before Finish for the same merge.
            mgidCurrentMergeHistoryID = BaseDataSet.GetNextGuid(mstrCandidateConnect)
            Return mdsMatchHistory.BeginMergeHistoryRecordForFacility(mgidCurrentMergeHistoryID, mgidMergingFacility, mblnForceNewMergeProcess, PreExistingDate, batch_id)
        Catch ex As Exception
            LogMergeError("Could not begin merge history record!", 0, ex.Message)
            Return BatchStatus.ErrorOccured
        End Try
    End Function
    Public Function ClearCurrentMergeProcess() As Boolean
        ' Creates the history dataset on first use so this can be called before any merge has
        ' started.
        If mdsMatchHistory Is Nothing Then
            mdsMatchHistory = New MatchHistoryDataSet(mstrCandidateConnect)
            mdsMatchHistory.SetSessionVariables(mstrCurrentUserName, intMergeConnectionTimeout)
        End If
        Return mdsMatchHistory.ClearCurrentMergeProcesses(mgidMergingFacility)
    End Function
    ''' <summary>
    ''' Sums the Added and Matched columns of the merge report and finalizes the current history
    ''' record with mCurrentMergeResult. View 3's counts are also passed on their own.
    ''' </summary>
    Private Function FinishMergeHistoryRecord() As BatchStatus
        Dim adds As Long, matches As Long
        Dim drs() As DataRow
        Dim ms As DataSet = GetMergeReportDataSet()
        If ms.Tables(0) Is Nothing Then
            Return BatchStatus.MergeSuccessfulNoProblems
        End If
        drs = ms.Tables(0).Select()
        Dim i As Short
        For i = 0 To drs.Length - 1
            adds += drs(i).Item("Added")
            matches += drs(i).Item("Matched")
        Next
        Return mdsMatchHistory.FinalizeMergeHistoryRecordForFacility(mgidCurrentMergeHistoryID, mgidMergingFacility, adds, matches, mCurrentMergeResult, lngViewAddedCount(3), lngViewMatchedCount(3))
    End Function

#End Region
#Region " Public Functions"

    ''' <summary>
    ''' Returns a copy of the merge views with Added and Matched counts, keeping only views with a
    ''' nonzero count. For example, a view with 2 added and 0 matched stays, while a view with 0 and
    ''' 0 is removed.
    ''' </summary>
    Function GetMergeReportDataSet() As DataSet

        Dim ds As DataSet = New DataSet("MergeReport")
        Dim dt As DataTable
        Dim bytype As Type = GetType(Long)

        ' Copying keeps the row removals below from touching mdsViews.
        dt = mdsViews.Merge_View.Copy

        dt.Columns.Add(New DataColumn("Added", bytype))
        dt.Columns.Add(New DataColumn("Matched", bytype))
        ds.Tables.Add(dt)

        ' The flags are indexed by view ID, not by row position, like the count arrays.
        Dim aryDelete() As Boolean = New Boolean(lngViewAddedCount.Length - 1) {}
        For i As Integer = 0 To dt.Rows.Count - 1
            If lngViewAddedCount(CInt(dt.Rows(i).Item("id"))) > 0 Or lngViewMatchedCount(CInt(dt.Rows(i).Item("id"))) > 0 Then
                dt.Rows(i).Item("Added") = lngViewAddedCount(CInt(dt.Rows(i).Item("id")))
                dt.Rows(i).Item("Matched") = lngViewMatchedCount(CInt(dt.Rows(i).Item("id")))
                aryDelete(CInt(dt.Rows(i).Item("id"))) = False
            Else
                aryDelete(CInt(dt.Rows(i).Item("id"))) = True
            End If
        Next

        ' Removal runs in a second pass so that the first loop's row indexes stay valid while it
        ' runs.
        For i As Integer = 0 To aryDelete.Length - 1
            If aryDelete(i) = True Then
                Dim dr As DataRow() = dt.Select("id = " & i.ToString)
                If dr.Length > 0 Then
                    dt.Rows.Remove(dr(0))
                End If
            End If
        Next

        Return ds
    End Function

    ''' <summary>
    ''' The counts are returned as text, indexed by view ID like the arrays.
    ''' </summary>
    Friend Function RowsMatched(ByVal intViewId As Integer) As String
        Return lngViewMatchedCount(intViewId).ToString
    End Function

    Friend Function RowsAdded(ByVal intViewId As Integer) As String
        Return lngViewAddedCount(intViewId).ToString
    End Function

    Public Function GetFacilityBatchPendingCounts(ByVal OldestDate As DateTime) As ImportBatchDataSet
        ' Creates the batch object on first use with the merge connection.
        If mBatch Is Nothing Then
            mBatch = New ImportBatch(MergeConnectString(True), mstrCurrentUserName, intMergeConnectionTimeout)
        End If
        Return DirectCast(mBatch.GetFacilityBatches(mgidMergingFacility, OldestDate, mblnLoadViewStatusCounts), ImportBatchDataSet)
    End Function

    Public Function GetMergeStatusCountsDataSet(ByVal gidBatchID As Guid, ByVal intBatchMergeLevel As Short, Optional ByVal OnlyPendingCounts As Boolean = False) As DataSet

        '4/5/2011
        'Kept getting a merge_view_status object does not exist error.
        'believe it is somehow coming from the batchcontroller.vb, but not sure
        'either way caputure data first then load mergeview so it is 'new'.

        Dim ds As DataSet
        ' The counts are refreshed first, and then a copy of the table is returned, so later
        ' refreshes of mdsViews do not change the caller's dataset.
        RefreshViewStatusCounts(gidBatchID, intBatchMergeLevel, OnlyPendingCounts)
        ds = New DataSet
        ds.Tables.Add(mdsViews.View_Status_Counts.Copy)

        Return ds
    End Function

#End Region
#Region "Private Functions"
    Private Function ManualDataIsWaiting(ByVal data_usage As String) As BatchStatus
        Try
            Dim bsWaiting As BatchStatus
            Dim strWaitingView As String = ""
            ' strWaitingView is filled by the call when a view still has data waiting. Only a
            ' non-empty value is logged.
            bsWaiting = mdsMerge.ManualDataIsWaiting(cnnM, mBatch.GetBatchID, mgidMergingFacility, "", mmlMergingLevel, strWaitingView)
            If strWaitingView <> "" Then
                LogMergeError("There are records that need manual resolution.", 0, "Waiting View:" & strWaitingView)
            End If
            Return bsWaiting
        Catch ex As Exception
            LogMergeError("Could not check for pending data:", 0, ex.Message)
            ' Any exception is reported as ErrorOccured rather than as a waiting status.
            Return BatchStatus.ErrorOccured
        End Try
    End Function

    Private Sub RefreshViewStatusCounts(ByVal gidBatchID As Guid, ByVal intBatchMergeLevel As Short, Optional ByVal OnlyPendingCounts As Boolean = False)
        Dim drVSC As View_Status_CountsRow
        Dim hashT As Hashtable
        ' Setting MergingLevel is the only step taken before mdsViews is used below.
        If mdsViews Is Nothing Then
            'make the call to set the mmlmergingLevel
            MergingLevel = intBatchMergeLevel
        End If
        ' The fill takes the batch id and, when only pending counts are wanted,
        ' only_pending_counts = Y.
        hashT = New Hashtable
        hashT.Add("batch_id", gidBatchID)

        If OnlyPendingCounts Then
            hashT.Add("only_pending_counts", "Y")
        End If
        ' Cleared before filling so counts from an earlier batch or refresh do not pile up.
        mdsViews.View_Status_Counts.Clear()

        mdsViews.Fill(hashT, "View_Status_Counts")
        With mdsViews.View_Status_Counts
            ' The pk column is added only once. Each row's value joins the view name and the
            ' status, so a view X with status 2 gives X_2.
            If .Columns("pk") Is Nothing Then
                .Columns.Add(New DataColumn("pk", GetType(System.String)))
            End If
            For Each drVSC In .Rows
                drVSC.Item("pk") = drVSC.view_name & "_" & drVSC.merge_status.ToString
            Next
        End With

        ' Marks the counts as current for other code that checks this flag.
        mblnCountsAreFresh = True

    End Sub

#End Region
#End Region
End Class
