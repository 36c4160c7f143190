' Drives the merge of one merge view: it selects this batch's rows that still need merging, hands
' each one to a SubjectRowMerger, and folds the per-row outcomes into one BatchStatus for the
' view. GetRowsToMergeForView builds a filter from either the view's stored select filter or a
' dependent key set, loads rows through the shared Merger cache, and returns them.
' ExecuteMergeForView calls it and then walks the rows. This class and its row merger work on the
' same Merger, whose SQL queue is run before rows are read and again after they are merged. For
' some subject views, the latest change time seen is queued as an update to the subject's
' record_change_datetime.
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class SubjectViewMerger
    Private mMerger As Merger
    ''' <summary>
    ''' Built in the constructor on the same Merger, so cached rows and queued SQL are shared with
    ''' this class.
    ''' </summary>
    Private mRowMerger As SubjectRowMerger

    ''' <summary>
    ''' Only passed on to the row merger; nothing in this class reads it again.
    ''' </summary>
    Private mblnCaptureEvents As Boolean
    ''' <summary>
    ''' Latest change time seen for the current subject. For view IDs 3, 5, 1, 2 and 38 it is reset
    ''' to 1900-01-01 before each row; for other views it only grows across rows, starting at the
    ''' Date default.
    ''' </summary>
    Private mdtMostRecentChangeDate As Date
    Public Sub New(ByRef merger_object As Merger, ByVal CaptureEvents As Boolean)
        mMerger = merger_object
        mblnCaptureEvents = CaptureEvents
        mRowMerger = New SubjectRowMerger(mMerger, CaptureEvents)
    End Sub
    Public ReadOnly Property SubjectViewMostRecentChangeDate As Date
        Get
            Return mdtMostRecentChangeDate
        End Get
    End Property
    ''' <summary>
    ''' Fills Rows with this batch's rows to merge for the view and returns MergeInProgress, which
    ''' here only means the selection ran; Rows may still be empty. An abort, a failed code table
    ''' load or a missing select command ends early with another status. For independent views, rows
    ''' are first loaded into the Merger cache and then picked out of it. For dependent views, they
    ''' are picked straight from the cache using the key filter.
    ''' </summary>
    Public Function GetRowsToMergeForView(ByRef Rows() As DataRow, ByVal drwMV As DsMergeViews.Merge_ViewRow, ByVal Independant_View As Boolean, Optional ByVal dependantfilter As Common.HTKeySet = Nothing, Optional ByVal only_include_pending As Boolean = False, Optional ByVal merge_is_executing As Boolean = True) As Merger.BatchStatus

        Dim merge_filter As String
        Dim strStatus As String

        Dim blnFilterAdded As Boolean = False
        Dim strAlias As String = ""
        Dim join_filter As String = ""


        ' The view's queued SQL is run before any row is read.
        If merge_is_executing Then
            mMerger.ExecuteSQLQueue(drwMV.ID)
        End If


        ' The abort is checked only after the flush; it is recorded for this view and no rows are
        ' returned.
        If mMerger.MergeWasAborted Then
            mMerger.AbortMerge(drwMV.ID, drwMV.view_name)
            Return Merger.BatchStatus.UserAbortedBecauseOfError
        End If
        ' The Baby view needs code table values loaded first; the second argument is True when no
        ' merge is executing.
        If drwMV.ID = Merger.MergeViews.Baby Then
            If Not mMerger.LoadCodeTableValues(True, Not merge_is_executing) Then
                Return Merger.BatchStatus.ErrorOccured
            End If
        End If

        ' Only independent views get a table prefix. Example: a Baby base table yields strAlias
        ' "Baby.", so the status test becomes Baby.merge_status, while a table outside the list
        ' keeps a bare merge_status.
        If Independant_View Then

            'this is done to see if we have an alias to add to fields used in the
            'where clause.  For example, the baby table will add a merge column filter
            'of Baby.merge_status = 4 unlike the woman table which only has merge_status.
            'So we have to determine which database table is used to create the columns
            'for this specific merge view.
            Dim strDataBaseTableName As String = mMerger.GetBaseDataBaseTableName(drwMV, False)
            Select Case mMerger.GetBaseDataBaseTableName(drwMV, False).ToUpper
                Case "BABY", "PARTY", "EVENT", "TEST", "PERSON", "PERSON_ASSIGNED_MEDICAL_ID_FOR_BIRTH_AT_FACILITY"
                    If Independant_View Then
                        strAlias = strDataBaseTableName & "."
                    End If
                Case Else
                    strAlias = ""
            End Select
        End If

        Dim command_order As String = ""
        ' Reads the order of the view's select ('S') command into command_order; a view with no
        ' such command is treated as having nothing to merge.
        If Not mMerger.GetViewCommandText("command_type = 'S' and view_id = " & drwMV.ID.ToString, "command_order", False, command_order) Then
            Return Merger.BatchStatus.NoRowsToMerge
        End If

        ' With a dependent key set, the view's own select filter is dropped and rows are narrowed
        ' by the keys instead; independent views are also restricted to this batch's batch_id. The
        ' flag passed to GetQueryString is True for dependent views and False for independent
        ' ones.
        If Not dependantfilter Is Nothing Then
            If Not blnFilterAdded And Not Independant_View Then
                blnFilterAdded = True
            End If
            merge_filter = ""
            join_filter = " and " & dependantfilter.GetQueryString(blnFilterAdded, strAlias)
            If Independant_View Then
                join_filter = join_filter & " and " & strAlias & "batch_id = '" & mMerger.BatchID.ToString & "'"
            End If
        Else
            ' Without keys, the view's stored select filter is used, with its @batch_id
            ' placeholder replaced by the quoted batch ID.
            merge_filter = drwMV.mergedb_select_filter.Replace("@batch_id", "'" & mMerger.BatchID.ToString & "'")
            join_filter = ""
        End If
        ' The status list always holds 4, 11, 5, 6 and 2; 0 is added unless only_include_pending
        ' is set. Example: with alias "Baby." and no key set, strStatus ends in " and
        ' Baby.merge_status  in (0,4,11,5,6,2)".
        Dim merge_status_values As String = 0 & ","
        If only_include_pending Then
            merge_status_values = ""
        End If
        strStatus = merge_filter & " and " & strAlias & "merge_status  in (" & merge_status_values & 4 & "," & 11 & "," & 5 & "," & 6 & "," & 2 & ")"


        Dim strBaseTable As String = mMerger.GetBaseDataBaseTableName(drwMV, True)
        ' When merge_is_executing is False, the System_Person view reads from the table name
        ' System_Person instead of its usual base table.
        If Not merge_is_executing AndAlso drwMV.ID = Merger.MergeViews.System_Person Then
            strBaseTable = "System_Person"
        End If
        ' Independent views load matching rows into the cache here, so the status and key filters
        ' are already applied. The later cached select then only separates System_Person rows
        ' (system_use_type set) from Person rows (system_use_type null).
        If Independant_View Then
            mMerger.FillMergeDataSet(strBaseTable, command_order, strStatus, join_filter, String.Empty, strAlias)
            join_filter = ""
            If drwMV.ID = Merger.MergeViews.System_Person Then
                strStatus = " and system_use_type is not null "
            ElseIf drwMV.ID = Merger.MergeViews.Person Then
                strStatus = " and system_use_type is null "
            Else
                strStatus = ""
            End If
        End If
        ' The leading "1=1 " keeps the filter valid, because strStatus and join_filter each either
        ' begin with " and " or are empty. Example: a dependent view selects with "1=1  and
        ' merge_status  in (...) and <key test>".
        Rows = mMerger.SelectCachedRows(strBaseTable, "1=1 " & strStatus & join_filter, "")
        Return Merger.BatchStatus.MergeInProgress
    End Function
    'Only merges the rows that need to be merged.
    'the update functions should be called manually for those rows that a user
    'wants to select her or his own values instead of the default merge values
    Public Function ExecuteMergeForView(ByVal drwMV As DsMergeViews.Merge_ViewRow, ByVal Independant_View As Boolean, ByVal parentmatch As MergeKeyMatch, Optional ByVal dependantfilter As Common.HTKeySet = Nothing) As Merger.BatchStatus
        Dim status As Merger.BatchStatus = Merger.BatchStatus.MergeInProgress
        Dim view_status As Merger.BatchStatus = Merger.BatchStatus.MergeInProgress
        Dim intCurrentMergeRow As Long
        Dim dtrRows() As DataRow = Nothing
        intCurrentMergeRow = 0
        view_status = GetRowsToMergeForView(dtrRows, drwMV, Independant_View, dependantfilter)
        If view_status <> Merger.BatchStatus.MergeInProgress Then
            Return view_status
        End If
        intCurrentMergeRow = 0

        Dim dtrRow As DataRow
        Dim count_tried As Long = 0
        Dim count_failures As Long = 0
        Dim rstatus As Merger.MergeRowStatus
        'raise an event that the row is being processed.
        Dim primarykeys As Common.HTKeySet = Nothing
        Dim subjectMatch As MergeKeyMatch
        Dim strSubjectID As String

        ' CheckCodeValueMappings runs on every pass, including the pass that finds no row left.
        ' The key set is built once from the view's key list and refilled from each row.
        Do
            mMerger.CheckCodeValueMappings(drwMV.ID)
            If primarykeys Is Nothing Then
                primarykeys = New Common.HTKeySet(drwMV.primary_keys)
            End If
            If intCurrentMergeRow >= dtrRows.Length Then
                Exit Do
            End If
            dtrRow = dtrRows(intCurrentMergeRow)
            ' Progress events go out only for System_Person and Baby, counted from 1. Example: the
            ' third of 40 rows reports 3 of 40.
            If drwMV.ID = Merger.MergeViews.System_Person Or drwMV.ID = Merger.MergeViews.Baby Then
                mMerger.RaiseMergeRowProcessedEvent(drwMV.view_name.Replace("_", " "), intCurrentMergeRow + 1, dtrRows.Length)
            End If

            intCurrentMergeRow += 1
            count_tried += 1
            Select Case drwMV.ID
                ' For these view IDs the change date starts over for each row, so an update is
                ' queued only when that row itself brings a later change date.
                Case 3, 5, 1, 2, 38
                    'shows that something happend with one of the subject rows (change, new rows...)
                    'and therefore the entire subject changed.
                    mdtMostRecentChangeDate = New DateTime(1900, 1, 1)
            End Select
            primarykeys.GetValuesFromRow(dtrRow)

            ' An ApplicationException from one row is swallowed and the loop moves on. The plain
            ' Exception thrown for a row left Imported (in process) is not caught here and ends the whole view.
            Try
                ' Independent views load the row's dependent data into the cache before the row
                ' merge runs.
                If Independant_View Then
                    mMerger.FillMergeDataSetDependencies(primarykeys, drwMV)
                End If
                ' Cleared so a match left from the previous row is never read for this one.
                subjectMatch = Nothing
                rstatus = mRowMerger.ExecuteMergeForRow(drwMV, dtrRow, subjectMatch, parentmatch)
                Select Case rstatus
                    Case Merger.MergeRowStatus.Imported
                        Throw New Exception("Calling Execute Row Merge with row status of InProcess")
                    Case Merger.MergeRowStatus.RowSkipped

                    ' count_failures counts rows that matched or were added; only these count
                    ' toward MergeSuccessfulNoProblems at the end.
                    Case Merger.MergeRowStatus.Matched, Merger.MergeRowStatus.NoMatchFoundAdded
                        count_failures += 1

                    ' Set unconditionally, and neither later branch changes it, so no later row
                    ' can lower it.
                    Case Merger.MergeRowStatus.MergerErrorOccurred
                        status = Merger.BatchStatus.ErrorOccured
                    Case Merger.MergeRowStatus.UnknownCodes
                        If status = Merger.BatchStatus.MergeInProgress Or _
                            status = Merger.BatchStatus.WaitingForManualResolution Then
                            status = Merger.BatchStatus.UnknownCodesExist
                        End If
                    Case Merger.MergeRowStatus.WaitingForManualResolution, _
                        Merger.MergeRowStatus.WaitingForDependants
                        If status = Merger.BatchStatus.MergeInProgress Then
                            status = Merger.BatchStatus.WaitingForManualResolution
                        End If
                End Select
                ' Keeps the latest change time reported by the row merger.
                If SubjectViewMostRecentChangeDate < mRowMerger.SubjectRowChangeDate Then
                    mdtMostRecentChangeDate = mRowMerger.SubjectRowChangeDate
                End If
                ' Cached rows for the matched subject's keys are released after each row.
                If Not subjectMatch Is Nothing AndAlso Not subjectMatch.Matched Is Nothing Then
                    mMerger.ClearCachedRowsForParent(subjectMatch.Matched, drwMV)
                End If
                ' Only a change date past the 1900-01-01 floor queues an update of the subject's
                ' record_change_datetime.
                If SubjectViewMostRecentChangeDate > New DateTime(1900, 1, 1) Then
                    Select Case drwMV.ID
                        Case 3, 5, 1, 2, 38

                            ' The subject ID comes from the matched keys when there is a match,
                            ' and otherwise from the incoming row's own ID. Quotes are doubled
                            ' because the ID is placed inside an SQL string literal.
                            If Not subjectMatch Is Nothing AndAlso Not subjectMatch.Matched Is Nothing Then
                                strSubjectID = subjectMatch.Matched.ItemByKeyName("ID").ToString
                            Else
                                strSubjectID = primarykeys.ItemByKeyName("ID").ToString
                            End If
                            strSubjectID = strSubjectID.Replace("'", "''")
                            If drwMV.ID = Merger.MergeViews.Baby Then
                                'backup data that has no tables but instead are columns within  
                                'tables.  Baby_computed_data is the best example of a table
                                'that is not visible to the user and has only one row associated with
                                'a baby row.
                                mMerger.AddCommandToSQLQueue(drwMV.ID, "update " & _
                                    mMerger.MainDatabaseName & _
                                    "..baby_computed_data set record_change_datetime='" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' where " & mMerger.MainDatabaseName & _
                                    "..baby_computed_data.baby_id = '" & _
                                    strSubjectID & _
                                    "' and (record_change_datetime<'" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' or record_change_datetime is null)")
                            End If
                            ' Each update only moves record_change_datetime forward: the where
                            ' clause skips rows already at a later or equal time, but fills a
                            ' null.
                            If drwMV.ID = Merger.MergeViews.System_Person OrElse drwMV.ID = Merger.MergeViews.Person Then
                                mMerger.AddCommandToSQLQueue(drwMV.ID, "update " & _
                                    mMerger.MainDatabaseName & _
                                    "..person set record_change_datetime='" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' where " & mMerger.MainDatabaseName & _
                                    "..person.id = '" & _
                                    strSubjectID & _
                                    "' and (record_change_datetime<'" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' or record_change_datetime is null)")
                            End If
                            ' Party and Facility views stamp the party table in the same way.
                            If drwMV.ID = Merger.MergeViews.Party OrElse drwMV.ID = Merger.MergeViews.Facility Then
                                mMerger.AddCommandToSQLQueue(drwMV.ID, "update " & _
                                    mMerger.MainDatabaseName & _
                                    "..party set record_change_datetime='" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' where " & mMerger.MainDatabaseName & _
                                    "..party.id = '" & _
                                    strSubjectID & _
                                    "' and (record_change_datetime<'" & _
                                    Common.SQLDateTimeString(mdtMostRecentChangeDate) & _
                                    "' or record_change_datetime is null)")
                            End If
                    End Select
                End If

            Catch exc As ApplicationException
            End Try
            ' This runs outside the Try, so cached rows for this row's keys are released even when
            ' an ApplicationException was swallowed.
            mMerger.ClearCachedRowsForParent(primarykeys, drwMV)
        Loop
        ' After an independent view with at least one row, its cached base table rows are cleared.
        ' Baby and System_Person also log per-filter search counts and matched/added totals.
        If Independant_View AndAlso count_tried <> 0 Then
            mMerger.ClearCachedRows(mMerger.GetBaseDataBaseTableName(drwMV, True), "")
            If drwMV.ID = Merger.MergeViews.Baby OrElse drwMV.ID = Merger.MergeViews.System_Person Then
                Dim m As New MergeMatcher(mMerger.Matchers(drwMV.view_name))
                Dim flt As DsMergeMatcher.Merge_View_FilterRow
                Dim avgf As Single
                Dim totalf As Long
                mMerger.LogMessage("Search Statistics", drwMV.view_name & " Merge View")
                mMerger.LogMessage("Filter: Avg Found:", "Total Found:")
                For Each flt In m.ViewFilters
                    m.AverageRowCountForFilter(flt.ID, avgf, totalf)
                    mMerger.LogMessage("F:" & flt.ID.ToString & " A:" & avgf.ToString, " T:" & totalf.ToString)
                Next
                mMerger.LogMessage("Rows Matched:" & mMerger.RowsMatched(drwMV.ID), "Not matched added:" & mMerger.RowsAdded(drwMV.ID))
            End If
        End If

        ' The queue is run only if a row was tried. Example: 10 rows tried, 8 matched or added and
        ' 2 skipped gives WaitingForManualResolution; all 10 matched or added gives
        ' MergeSuccessfulNoProblems.
        If count_tried > 0 Then
            mMerger.ExecuteSQLQueue(drwMV.ID)
            If status = Merger.BatchStatus.MergeInProgress Then
                'if the we have some rows that were added beacuse they could not be matched
                'That is ok if the view is not a based on the mother-baby relationship.
                If count_failures = count_tried Then
                    Return Merger.BatchStatus.MergeSuccessfulNoProblems
                Else
                    Return Merger.BatchStatus.WaitingForManualResolution
                End If
            Else
                Return status
            End If
        Else
            Return Merger.BatchStatus.NoRowsToMerge
        End If
    End Function
End Class
