' Handles cleanup and bookkeeping around merging one import batch into the merge database. It
' deletes match candidates and batch rows, records match history, bulk loads a batch through a
' stored procedure, and stamps the facility and protocol on imported data. The metadata in
' mdsViews decides which tables are touched and in what order. Most text-command methods share the
' cnnM connection and the cmdM command. BulkInsertBatchData moves cmdM onto cnnHeavyDutyMerge and
' then hands it back. Match history and candidate rows are only built in memory (mdsMatchHistory,
' mdsMerge); CommitMatchHistory writes the history, and it needs a prior call that creates
' mdsMatchHistory.
#Region " Imports "

Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Data.SqlTypes

Imports HiTrack_4.BusinessLayer.DataAccess.DsMergeViews
Imports HiTrack_4.BusinessLayer.DBUtility
Imports HiTrack_4.BusinessLayer.Exceptions


#End Region

Partial Public Class Merger

#Region " Private/Protected Class Variables "


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns the number of rows deleted, or -1 if the connection cannot be prepared or any delete
    ''' fails. It runs in two phases: first match_candidate rows, then the batch rows in each base
    ''' table. A negative msMergeStatus deletes everything in the batch; zero or more limits both
    ''' phases to rows with that merge_status.
    ''' </summary>
    Public Function DeleteMergeData(ByVal gidBatchID As Guid,
            ByVal msMergeStatus As Int32) As Int32
        ' Returns the number of records deleted.
        'ONLY USES <MSMERGESTATUS> IN DELETE LOGIC - MERGE_STATUS OF DELETED IS

        Dim dr As DataAccess.DsMergeViews.Merge_ViewRow
        Dim drBatches() As DataAccess.DsMergeViews.Merge_ViewRow
        Dim i As Int32
        Dim lngTotalCount As Int64
        Dim strTable As String
        Dim strWhereClause As String, strBaseCondition As String
        Dim blnDeleteAll As Boolean = False

        ' A negative status leaves the base condition blank, so later only the batch_id filter
        ' restricts the table deletes.
        If msMergeStatus < 0 Then
            strBaseCondition = " "
            blnDeleteAll = True
        Else
            ' The <table> placeholder is replaced per table further down. For status 2 and table T
            ' this becomes " and T.merge_status = 2".
            strBaseCondition = " and <table>.merge_status = " & _
                msMergeStatus.ToString
        End If

        Try

            ' Creates and opens cnnM on first use, or reopens it if closed. An existing cmdM is
            ' not rebound here, so it keeps whatever connection it already has.
            If cnnM Is Nothing Then
                cnnM = New SqlConnection
                cnnM.ConnectionString = MergeConnectString
                cnnM.Open()
            ElseIf cnnM.State = ConnectionState.Closed Then
                cnnM.Open()
            End If
            If cmdM Is Nothing Then
                cmdM = New SqlCommand
                cmdM.CommandType = CommandType.Text
                cmdM.Connection = cnnM
            End If

        Catch objException As Exception

            ' -1 here means nothing was deleted, because the failure happened before any statement
            ' ran.
            DeleteMergeData = -1
            Exit Function

        End Try

        lngTotalCount = 0

        Try

            If Not blnDeleteAll Then

                ' Only views keyed on "id" or "code" have candidates removed. The subquery limits
                ' the delete to candidates whose object is a row of that view's base table with
                ' the given status, so candidates of rows with other statuses remain.
                For Each dr In mdsViews.Merge_View.Rows

                    If dr.primary_keys = "id" OrElse _
                        dr.primary_keys = "code" Then
                        strTable = GetBaseDataBaseTableName(dr, False)
                        cmdM.CommandText = "delete from match_candidate where view_id =" & _
                            dr.ID & " and batch_id = '" & gidBatchID.ToString & _
                            "' and object_id  in (select id from " & strTable & _
                            " where merge_status =" & msMergeStatus.ToString & ")"
                        lngTotalCount += cmdM.ExecuteNonQuery
                    End If

                Next

            Else
                ' The delete-all path removes every candidate of the batch in one statement,
                ' whatever its view.
                cmdM.CommandText = "delete from match_candidate where batch_id = '" & _
                    gidBatchID.ToString & "' "
                lngTotalCount += cmdM.ExecuteNonQuery

            End If

            ClearAllCachedMergeRows()

            ' Base tables are processed in descending view_sequence, so rows of views later in the
            ' sequence are deleted before those of earlier ones.
            drBatches = CType(mdsViews.Merge_View.Select( _
                    "primary_keys = 'id' or primary_keys = 'code'", _
                    "view_sequence desc"), Merge_ViewRow())
            For i = 0 To drBatches.Length - 1

                strTable = GetBaseDataBaseTableName(drBatches(i), False)
                strWhereClause = " and " & strTable & ".batch_id = '" & _
                    gidBatchID.ToString & "'"

                ' Example: table T, status 2 gives "delete from T  where 1=1  and T.batch_id =
                ' '<batch>' and T.merge_status = 2". In delete-all mode the status part is a
                ' single space.
                cmdM.CommandText = "delete from " & strTable & "  where 1=1 " & _
                    strWhereClause & strBaseCondition.Replace("<table>", strTable)

                ' The two exclusions below apply only when deleting by status; delete-all mode
                ' removes these rows too.
                If Not blnDeleteAll Then

                    ' The facility row of the facility being merged is kept. Party rows are
                    ' deleted only when their id does not appear in the facility table.
                    If drBatches(i).ID = MergeViews.Facility Then 'hosp - dont delete facility row

                        cmdM.CommandText &= " and id !='" & mgidMergingFacility.ToString & "'"

                    ElseIf drBatches(i).ID = MergeViews.Party Then  'facility...only delete ones not referenced in current data taht has just been merged

                        cmdM.CommandText &= " and id not in (select id from facility) "

                    End If

                End If

                ' The total is summed in an Int64. A sum above Int32.MaxValue makes the CInt at
                ' the return throw, and the Catch then returns -1.
                lngTotalCount += cmdM.ExecuteNonQuery

            Next i

            cnnM.Close()
            Return CInt(lngTotalCount)

        Catch objException As Exception

            Return -1

        End Try

    End Function

    ''' <summary>
    ''' Adds at most one Match_History_Record row to mdsMatchHistory in memory; CommitMatchHistory
    ''' writes it later. It returns False for mismatched key sets and on any exception, because the
    ''' Catch logs and falls through to the default False. It returns True when a row is added and
    ''' also when none is added for the reasons below. The default confidence of -1, or any value of
    ''' 0 or below, leaves the confidence column unset.
    ''' </summary>
    Public Function CreateMatchHistoryEntry(ByRef drMV As Merge_ViewRow, _
            ByRef ksMerge As Common.HTKeySet, ByRef ksRealMatched As Common.HTKeySet, ByVal manual_match As Boolean, Optional ByVal confidence As Single = -1) As Boolean

        Dim dsHistory As DataAccess.MatchHistoryDataSet
        Dim dtHistory As DataAccess.DsMatchHistory.Match_History_RecordDataTable
        Dim drHistory As DataAccess.DsMatchHistory.Match_History_RecordRow
        Dim gTemp As Guid


        Try

            ' A caller that records a match without a merge (MedicalPersons.ReplaceItem) gets the
            ' history dataset on first use.
            If mdsMatchHistory Is Nothing Then
                mdsMatchHistory = New DataAccess.MatchHistoryDataSet(mstrCandidateConnect)
                mdsMatchHistory.SetSessionVariables(mstrCurrentUserName, intMergeConnectionTimeout)
            End If
            dsHistory = mdsMatchHistory

            ' Both key sets must have the same number of keys; a mismatch is logged against the
            ' view and reported as False.
            If ksMerge.KeyCount <> ksRealMatched.KeyCount Then 'need to know if a longer id is created!!, need to commit now and re-do any other matching views!
                LogMergeError("Mis-matched HT key objects.", CShort(drMV.ID), drMV.view_name)
                Return False
            End If

            ' Composite keys (more than one key) return True without recording anything.
            If ksMerge.KeyCount > 1 Then 'cant handle it yet!
                Return True
            End If

            'ksMerge is base 0

            dtHistory = dsHistory.Match_History_Record

            ' A row is built only when the first key names of both sets are equal; otherwise the
            ' method still returns True with no row.
            If ksMerge.KeyNameItem(0) = ksRealMatched.KeyNameItem(0) Then 'abort, no loop required.

                drHistory = dtHistory.NewMatch_History_RecordRow()
                drHistory.facility_id = mgidMergingFacility
                drHistory.merge_view_id = CByte(drMV.ID)
                If confidence > 0 Then
                    drHistory.confidence = CDec(confidence)
                End If
                ' Each history row gets a new id from the candidate database.
                drHistory.id = BaseDataSet.GetNextGuid(mstrCandidateConnect)           'this is new = true, always so create a guid

                drHistory.primary_key = CType(ksRealMatched(0), Guid)


                ' ksMerge(0) can arrive as a String or a Guid. A string that does not parse as a
                ' Guid throws, and the Catch turns that into False.
                If ksMerge(0).GetType().ToString() = "System.String" Then
                    drHistory.matched_to = New Guid(ksMerge(0).ToString)
                ElseIf ksMerge(0).GetType().ToString() = "System.Guid" Then
                    drHistory.matched_to = CType(ksMerge(0), Guid)
                End If

                If manual_match Then
                    drHistory.manual_match = "Y"
                Else
                    drHistory.manual_match = "N"
                End If

                ' A matched_to equal to Guid.Empty means there is no real target, so the row is
                ' dropped instead of being added to the table.
                gTemp = drHistory.matched_to
                If Not gTemp.Equals(System.Guid.Empty) Then
                    dtHistory.Rows.Add(drHistory)
                End If


            End If

            dtHistory = Nothing
            dsHistory = Nothing
            Return True

        Catch objException As Exception

            LogMergeError("cannot create match history", CShort(drMV.ID), objException.Message)

        End Try

    End Function

    ''' <summary>
    ''' Deletes every Match_Candidate row of the batch currently held in mBatch and returns the
    ''' count, or -1 on failure. The Finally closes cnnM on both paths. If mBatch is Nothing,
    ''' reading its id throws and the result is -1.
    ''' </summary>
    Public Function ClearMatchCandidatesForCurrentBatch() As Int64

        Dim intDeletedRows As Int32

        Try

            If cnnM Is Nothing Then
                cnnM = New SqlConnection
                cnnM.ConnectionString = MergeConnectString
                cnnM.Open()
            ElseIf cnnM.State = ConnectionState.Closed Then
                cnnM.Open()
            End If
            If cmdM Is Nothing Then
                cmdM = New SqlCommand
                cmdM.CommandType = CommandType.Text
                cmdM.Connection = cnnM
            End If

        Catch objException As Exception

            ClearMatchCandidatesForCurrentBatch = -1
            Exit Function

        End Try

        Try

            cmdM.CommandText = "delete from Match_Candidate where batch_id= '" & _
                mBatch.GetBatchID.ToString & "'   "
            intDeletedRows = cmdM.ExecuteNonQuery
            cnnM.Close()
            ClearMatchCandidatesForCurrentBatch = intDeletedRows

        Catch objException As Exception

            ClearMatchCandidatesForCurrentBatch = -1

        Finally

            If Not cnnM Is Nothing AndAlso Not cnnM.State = ConnectionState.Closed Then
                cnnM.Close()
            End If

        End Try

    End Function

    ''' <summary>
    ''' The optional argument has no effect; this returns the stored candidate connection string
    ''' unchanged.
    ''' </summary>
    Public ReadOnly Property CandidateConnectString(Optional ByVal lngLongTimeout As Boolean = False) As String
        Get
            Return mstrCandidateConnect
        End Get
    End Property

    ''' <summary>
    ''' As with CandidateConnectString, the optional argument has no effect.
    ''' </summary>
    Public ReadOnly Property MergeConnectString(Optional ByVal lngLongTimeout As Boolean = False) As String
        Get
            Return mstrMergeConnect
        End Get
    End Property

    ''' <summary>
    ''' Resolves the physical table of a merge view in one of two orders. With datasetuse True, the
    ''' two medical-id views map to Person_Assigned_Medical_ID, any other view gives alias_for, and
    ''' view_name is the last fallback. With datasetuse False the order is alias_for, then
    ''' base_table, then view_name. So a view with no alias but with a base_table resolves to
    ''' base_table when False and to view_name when True.
    ''' </summary>
    Public Function GetBaseDataBaseTableName( _
            ByRef mv As Merge_ViewRow, ByVal datasetuse As Boolean) As String

        If datasetuse = True Then
            If mv.ID = MergeViews.Person_Medical_ID OrElse mv.ID = MergeViews.Baby_Medical_ID Then  'pamid,mother
                Return "Person_Assigned_Medical_ID"
            Else
                If Not mv.Isalias_forNull Then
                    Return mv.alias_for
                Else
                    Return mv.view_name
                End If
            End If
        Else
            If Not mv.Isalias_forNull Then
                Return mv.alias_for
            ElseIf Not mv.Isbase_tableNull Then
                Return mv.base_table
            Else
                Return mv.view_name
            End If
        End If

    End Function

#End Region

#Region " Management Functions "

    ''' <summary>
    ''' For the four listed merge levels it first stamps the merging facility as the source of the
    ''' batch's imported babies. Protocol setup always needs a non-empty mgidProtocol. Any
    ''' exception, including one from the protocol step, is logged and returned as False.
    ''' </summary>
    Private Function SetFacilityAndProtocolForData() As Boolean
        Try

            If MergingLevel = MergeLevel.Pessimistic_Equipment_Merge OrElse _
                MergingLevel = MergeLevel.Hospital_Data_Source OrElse _
                MergingLevel = MergeLevel.Screening_Equipment_Merge OrElse _
                 MergingLevel = MergeLevel.Clinic_Data Then

                mdsViews.SetSourceFacilityForImportedBabies(mBatch.GetBatchID(), mgidMergingFacility, intLongTimeout)
            End If

            If Not mgidProtocol.Equals(Guid.Empty) Then
                Return PrepareImportedDataForFacilityWithProtocolStateSet()
            Else
                Throw New IllegalParameterException("Protocol Not Set for Merging!")
            End If

        Catch Ex As Exception

            LogMergeError("Could not prepare imported data", 0, Ex.Message)
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Reads the protocol's starting state and starting stage from the first row of the procedure's
    ''' first result table, then applies them to the batch. It has no Catch: a missing protocol or a
    ''' bad value raises to SetFacilityAndProtocolForData, and the Finally still closes the
    ''' connection.
    ''' </summary>
    Private Function PrepareImportedDataForFacilityWithProtocolStateSet() As Boolean

        Dim cnn As SqlConnection = New SqlConnection(mstrCandidateConnect)
        Dim da As SqlDataAdapter = New SqlDataAdapter
        Dim dsState As DataSet = New DataSet

        Try

            cnn.Open()
            Dim sqlCommandGetState As SqlCommand = New SqlCommand("procGetDataForProtocolState", cnn)
            sqlCommandGetState.CommandType = CommandType.StoredProcedure
            sqlCommandGetState.Parameters.Add(New SqlParameter("@protocol_id", mgidProtocol))
            da.SelectCommand = sqlCommandGetState
            da.Fill(dsState)
            If dsState.Tables(0).Rows.Count = 0 Then
                Throw New ApplicationException("Protocol Not Found in Hitrack System:" & mgidProtocol.ToString())
            End If
            Dim gidStartingProtocolState, gidStartingEHDIStage As Guid
            ' Both columns are read as text and parsed as Guids, so a value that does not parse
            ' throws before any data is changed.
            gidStartingProtocolState = New Guid(dsState.Tables(0).Rows(0).Item("starting_state").ToString)
            gidStartingEHDIStage = New Guid(dsState.Tables(0).Rows(0).Item("starting_stage").ToString)
            SetProtocolForImportedDataForMergeLevel(
            mBatch.GetBatchID, mgidProtocol, mgidMergingFacility,
            gidStartingProtocolState, gidStartingEHDIStage, intLongTimeout)
            Return True

        Finally

            cnn.Close()

        End Try

    End Function

    ''' <summary>
    ''' The conversion-into-blank-database level passes fixed Guids for the protocol, state and
    ''' stage instead of the values read from the protocol. Every other level passes the protocol
    ''' and the starting values through.
    ''' </summary>
    Private Sub SetProtocolForImportedDataForMergeLevel(ByVal gidBatch As Guid, ByVal gidProtocol As Guid, ByVal gidFacility As Guid _
                                   , ByVal gidStartingProtocolState As Guid, ByVal gidStartingEHDIStage As Guid, ByVal intCommandTimeout As Int16)

        If Me.MergingLevel = Merger.MergeLevel.Conversion_into_Blank_HT4_DB Then

            'GET PROTOCOL AND SET STATE AS EHDI IN AND SET & REMOVE DELETED BABIES

            mdsViews.SetProtocolForImportedDataCall(Me.mBatch.GetBatchID,
                                                    New Guid("ABABABAB-FA1C-4398-9230-045D31321777"),
                                                    Me.mgidMergingFacility,
                                                    New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"),
                                                    New Guid("BBBBBBBB-FA1C-4398-9230-045D3CE59643"),
                                                    intLongTimeout)

        Else

            'GET PROTOCOL AND SET STATE AND DIPATCH

            mdsViews.SetProtocolForImportedDataCall(
            mBatch.GetBatchID, mgidProtocol, mgidMergingFacility,
            gidStartingProtocolState, gidStartingEHDIStage, intLongTimeout)

        End If

    End Sub

#End Region

#Region " Public Get Views "

    ''' <summary>
    ''' Returns the live mdsViews instance, so changes made by the caller affect the merge's view
    ''' metadata.
    ''' </summary>
    Public Function GetMergeViewsDataSet() As DataSet
        Return mdsViews
    End Function

    ''' <summary>
    ''' Returns a new DataSet holding a copy of Code_Value_Mapping, so edits by the caller do not
    ''' reach mdsRules.
    ''' </summary>
    Public Function GetCodeValuesDataSet() As DataSet
        GetCodeValuesDataSet = New DataSet

        GetCodeValuesDataSet.Tables.Add(mdsRules.Code_Value_Mapping.Copy())

    End Function

#End Region

#Region " Events "

    Public Property CaptureEvents() As Boolean
        Get
            Return mblnCaptureEvents
        End Get
        Set(ByVal Value As Boolean)
            mblnCaptureEvents = Value
        End Set
    End Property

#End Region

#Region " Public Properties "

    Public Property ForceNewMergeProcess() As Boolean
        Get
            Return mblnForceNewMergeProcess
        End Get
        Set(ByVal Value As Boolean)
            mblnForceNewMergeProcess = Value
        End Set
    End Property

    Public Property LoadViewStatusCounts() As Boolean
        Get
            Return mblnLoadViewStatusCounts
        End Get
        Set(ByVal Value As Boolean)
            mblnLoadViewStatusCounts = Value
        End Set
    End Property

    ''' <summary>
    ''' Creates the history dataset on first use, the same way CreateMatchHistoryEntry does, then
    ''' reads history for the merging facility from the given start date.
    ''' </summary>
    Public Function GetMergeHistory(ByVal dteStartDate As DateTime) As DataSet
        If mdsMatchHistory Is Nothing Then
            mdsMatchHistory = New DataAccess.MatchHistoryDataSet(mstrCandidateConnect)
            mdsMatchHistory.SetSessionVariables(mstrCurrentUserName, intMergeConnectionTimeout)
        End If
        Return mdsMatchHistory.GetMergeHistoryForFacility(mgidMergingFacility, dteStartDate)
    End Function

    ''' <summary>
    ''' Needs mdsMatchHistory to exist already, from GetMergeHistory or CreateMatchHistoryEntry;
    ''' otherwise the call throws.
    ''' </summary>
    Public Sub DeleteMergeHistory(ByVal gidFacilityId As Guid)
        mdsMatchHistory.DeleteMergeHistoryForFacility(gidFacilityId)
    End Sub

    ''' <summary>
    ''' Has the same precondition as DeleteMergeHistory: mdsMatchHistory must already be created.
    ''' </summary>
    Public Function FacilityAlreadyMergingStartDate(ByVal gidFacilityId As Guid) As DateTime
        Return mdsMatchHistory.FacilityAlreadyMergingStartDate(gidFacilityId)
    End Function

    ''' <summary>
    ''' Reuses mBatch where it can. When a different batch is loaded, its pending changes are saved
    ''' before the requested batch is loaded over it. Any exception, including from that save,
    ''' returns False.
    ''' </summary>
    Public Function DeleteBatch(ByVal gidBatchID As Guid, ByVal gidFacilityId As Guid) As Boolean

        Try

            If mBatch Is Nothing Then
                mBatch = New ImportBatch(mstrMergeConnect, mstrCurrentUserName, intMergeConnectionTimeout)
                mBatch.LoadBatch(gidBatchID, gidFacilityId, #1/1/1990#, False)
            ElseIf gidBatchID.Equals(mBatch.GetBatchID) = False Then
                mBatch.SaveChanges()
                mBatch.LoadBatch(gidBatchID, gidFacilityId, #1/1/1990#, False)
            End If

            DeleteBatch = mBatch.DeleteBatch

        Catch ex As Exception

            DeleteBatch = False

        End Try

    End Function

#End Region

#Region " Tables and SQL Text Operations "

    ''' <summary>
    ''' Returns True once the connection is open. A connection in any state other than Open or
    ''' Closed is closed first, because Open is only valid from Closed. Failures are logged and give
    ''' False.
    ''' </summary>
    Private Function CheckConnection(ByRef cnn As SqlClient.SqlConnection) As Boolean

        If Not cnn.State = ConnectionState.Open Then

            Try

                If Not cnn.State = ConnectionState.Closed Then

                    cnn.Close()

                End If
                cnn.Open()
                Return True

            Catch ex As Exception

                LogMergeError("Could not re-open cnn:", 0, ex.Message)
                Return False

            End Try

        Else

            Return True
        End If

    End Function

    ''' <summary>
    ''' Close errors are swallowed, so this can be called during cleanup without raising.
    ''' </summary>
    Private Sub CloseConnection(ByRef cnn As SqlClient.SqlConnection)

        Try

            If Not cnn Is Nothing AndAlso Not cnn.State = ConnectionState.Closed Then

                cnn.Close()

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs procBulkInsertFromBatch for the current batch in one ReadUncommitted transaction on the
    ''' heavy-duty connection. Success returns MergeInProgress and updates the counts. Failure
    ''' attempts a rollback, logs and returns ErrorOccured. PrepareCmdForBulkWork must succeed
    ''' first, because it switches cmdM to that connection and to stored-procedure mode.
    ''' </summary>
    Private Function BulkInsertBatchData() As BatchStatus

        Dim trnHtm As SqlTransaction
        Dim ex As Exception

        If Not PrepareCmdForBulkWork() Then

            Return BatchStatus.ErrorOccured

        Else
            cmdM.Parameters.AddWithValue("@batch_id", mBatch.GetBatchID)

            LogMergeError("Starting bulk insert...", 0, Date.Now.ToString)

            trnHtm = Nothing

            Try

                ' The parameter list is cleared and rebuilt here, so only batch_id and
                ' conversion_facility_id reach the procedure.
                cmdM.Parameters.Clear()
                cmdM.Parameters.AddWithValue("@batch_id", mBatch.GetBatchID)
                cmdM.Parameters.AddWithValue("@conversion_facility_id", mgidMergingFacility)

                trnHtm = cnnHeavyDutyMerge.BeginTransaction(IsolationLevel.ReadUncommitted)
                cmdM.Transaction = trnHtm
                ' A timeout of 0 lets the procedure run without a time limit.
                cmdM.CommandTimeout = 0
                cmdM.CommandText = "procBulkInsertFromBatch"
                cmdM.ExecuteNonQuery()

                trnHtm.Commit()

                BulkInsertBatchData = BatchStatus.MergeInProgress
                Me.IncrementCounts(3, True)
                Me.IncrementCounts(3, False)

            Catch ex1 As Exception

                ex = ex1

                ' A rollback failure is logged separately, so the original bulk-insert error is
                ' still logged after it.
                If Not trnHtm Is Nothing Then

                    Try

                        trnHtm.Rollback()

                    Catch ex0 As Exception

                        LogMergeError("Could not roll back:", 0, ex0.Message)

                    End Try

                End If

                LogMergeError("Could not bulk insert:", 0, ex.Message)

                BulkInsertBatchData = BatchStatus.ErrorOccured

            Finally

                ' cmdM is shared with the text-command methods, which reuse it without
                ' resetting CommandType, connection or timeout. So it is returned here to Text
                ' with no parameters, the default timeout and the merge connection.
                cmdM.CommandType = CommandType.Text
                cmdM.Parameters.Clear()
                cmdM.ResetCommandTimeout()
                ' cnnM may be created here without being opened; the text-command methods open it
                ' themselves before running.
                If cnnM Is Nothing Then cnnM = New SqlConnection(MergeConnectString)
                cmdM.Connection = cnnM
                LogMergeError("Bulk insert ended", 0, Date.Now.ToString)

            End Try

        End If

    End Function

    ''' <summary>
    ''' Requires a loaded batch with a non-empty id and a heavy-duty connection that CheckConnection
    ''' can open; either failure is logged and returns False. A transaction still attached to cmdM
    ''' is rolled back, ignoring any error such as one already completed, and detached before the
    ''' command is repointed.
    ''' </summary>
    Private Function PrepareCmdForBulkWork() As Boolean

        If mBatch Is Nothing OrElse mBatch.GetBatchID.Equals(System.Guid.Empty) Then

            LogMergeError("Could not start bulk insert because batch was non initizled", 0, "N-A")
            Return False

        ElseIf Not CheckConnection(cnnHeavyDutyMerge) Then

            LogMergeError("Could not create heavy duty connection.", 0, "N-A")
            Return False

        Else

            If cmdM Is Nothing Then
                cmdM = New SqlClient.SqlCommand
            ElseIf Not cmdM.Transaction Is Nothing Then
                LogMergeError("Bulk insert is abandoning existing transaction", _
                    0, "N-A")

                Try

                    cmdM.Transaction.Rollback()

                Catch objException As Exception

                End Try

                cmdM.Transaction = Nothing

            End If

            cmdM.Connection = cnnHeavyDutyMerge
            cmdM.CommandType = CommandType.StoredProcedure
            cmdM.CommandTimeout = 0

            Return True

        End If

    End Function

#End Region

#Region " MatchHistoryError "

#End Region

#Region " UI Helper "

    ''' <summary>
    ''' Uses the first Merge_View_SQLCommand row matching criteria and sort. CandidateQuery chooses
    ''' real_command_text over command_text. It returns False, leaving resulting_text untouched,
    ''' when no row matches. The matches are kept in mdrwSelectText and replaced on each call.
    ''' </summary>
    Public Function GetViewCommandText(ByVal criteria As String, ByVal sort As String, _
            ByVal CandidateQuery As Boolean, ByRef resulting_text As String) As Boolean
        mdrwSelectText = CType(mdsViews.Merge_View_SQLCommand.Select(criteria, sort),  _
            Merge_View_SQLCommandRow())

        If mdrwSelectText.Length < 1 Then
            Return False
        Else
            If Not CandidateQuery Then
                resulting_text = mdrwSelectText(0).command_text
            Else
                resulting_text = mdrwSelectText(0).real_command_text
            End If
            Return True
        End If

    End Function


    ''' <summary>
    ''' mdrwCVMs caches the code mappings of one view, identified by the merge_view_id of its first
    ''' row. They are reloaded when the cache is empty or belongs to another view, so a view without
    ''' mappings reloads on every call.
    ''' </summary>
    Public Sub CheckCodeValueMappings(ByVal intViewID As Int32)

        If mdrwCVMs.Length = 0 OrElse mdrwCVMs(0)("merge_view_id") <> intViewID Then _
            SetCodeTranslationMappingsForView(intViewID)

    End Sub

    ''' <summary>
    ''' The getter needs mBatch to be set; the setter hands the id to PrepareBatch.
    ''' </summary>
    Public Property BatchID() As Guid
        Get
            Return mBatch.GetBatchID
        End Get
        Set(ByVal value As Guid)
            PrepareBatch(value)
        End Set
    End Property

#End Region

#Region " Match History "

    ''' <summary>
    ''' Writes pending Match_History_Record changes, passing the current batch id or Guid.Empty when
    ''' no batch is loaded. It returns True only after a write. With no pending changes, or on a
    ''' logged failure, it returns the default False. mdsMatchHistory must already exist.
    ''' </summary>
    Public Function CommitMatchHistory() As Boolean

        If mdsMatchHistory.HasChanges Then

            Try

                Dim al As Collections.Hashtable = New Collections.Hashtable
                If Not mBatch Is Nothing Then
                    al.Add("batch_id", mBatch.GetBatchID)
                Else
                    al.Add("batch_id", Guid.Empty)
                End If
                mdsMatchHistory.UpdateWithParams(al, New String() {"Match_History_Record"})
                Return True

            Catch ex As Exception

                LogMergeError("Cannot commit Match history.", 0, ex.Message)

            End Try

        End If

    End Function
#End Region

#Region " Match Candidates "

    ''' <summary>
    ''' Turns each result row with a non-null CID1, taken in ascending confidence order, into a
    ''' Match_Candidate row in mdsMerge. The rows are only held in memory. The object id is the
    ''' first key of ksMergeKey cast to a Guid, and candidate ids have their braces stripped. A
    ''' failure on one row is logged and skipped, so the remaining rows are still added.
    ''' </summary>
    Public Sub SaveCurrentCandidates(ByVal dtCurrentCandidates As DataTable, ByVal ksMergeKey As Common.HTKeySet, ByVal intViewID As Int32)

        Dim drs() As DataRow = dtCurrentCandidates.Select("CID1 is not null", "confidence")
        Dim drMatchCandidates As DataAccess.dsHT4Merge.Match_CandidateRow
        Dim i As Int32, strHumanClue As String

        If drs.Length > 0 Then

            For i = 0 To drs.Length - 1

                Try

                    strHumanClue = drs(i).Item("human_clue").ToString

                    drMatchCandidates = mdsMerge.Match_Candidate.NewMatch_CandidateRow
                    drMatchCandidates.id = BaseDataSet.GetNextGuid(mstrCandidateConnect)
                    'CurrentlyMatchingOnPrimaryKey is always guid in HT4 - MUSTS

                    drMatchCandidates.Object_ID = CType(ksMergeKey(0), System.Guid)
                    drMatchCandidates.Candidate_ID1 = ClearStringGuidDelims(Convert.ToString(drs(i).Item("CID1")))
                    If Not drs(i).IsNull("CID2") Then _
                        drMatchCandidates.Candidate_ID2 = ClearStringGuidDelims(Convert.ToString(drs(i).Item("CID2")))
                    If Not drs(i).IsNull("CID3") Then
                        drMatchCandidates.Candidate_ID3 = ClearStringGuidDelims(Convert.ToString(drs(i).Item("CID3")))
                    End If
                    drMatchCandidates.confidence = CType(drs(i).Item("confidence"), Single)
                    drMatchCandidates.view_id = intViewID
                    ' BatchID reads mBatch, so mBatch must be loaded before candidates are saved.
                    drMatchCandidates.batch_id = Me.BatchID
                    drMatchCandidates.human_clue = strHumanClue

                    mdsMerge.Match_Candidate.Rows.Add(drMatchCandidates)

                Catch objException As Exception

                    LogMergeError("Cannot create Match Candidate Row", _
                        CShort(intViewID), "for" & drs(i).Item("cid").ToString() & "ex=" & objException.Message) 'this is not update row ##!!

                End Try

            Next i

        End If

    End Sub

    ''' <summary>
    ''' Removes every brace anywhere in the text, not just at the ends; "{x}" becomes "x".
    ''' </summary>
    Private Function ClearStringGuidDelims(ByVal s As String) As String

        Return s.Replace("{", "").Replace("}", "")

    End Function

    ''' <summary>
    ''' This is a separate dataset from mdsMerge and is only stored and returned here.
    ''' </summary>
    <CLSCompliant(False)> _
    Public Property Match_CandidateDataSet() As HT4MergeDataSet
        Get
            Return mdsManualMergeCurrentCandidates
        End Get
        Set(ByVal ds As HT4MergeDataSet)
            mdsManualMergeCurrentCandidates = ds
        End Set
    End Property

    <CLSCompliant(False)> _
    Public ReadOnly Property GetMergeDataSet() As HT4MergeDataSet
        Get
            Return mdsMerge
        End Get
    End Property

#End Region

#Region " Dependencies "

    ''' <summary>
    ''' Returns the dependency rows that depend on the given view, ordered by dep_order. dep_type
    ''' 'M' is the default and 'S' is used when status_only is set. For view 5 with status_only the
    ''' filter is "dep_type = 'S' and dependant_on_view = 5".
    ''' </summary>
    Public Function GetDependantViews(ByVal intViewID As Int32, _
            Optional ByVal status_only As Boolean = False) _
            As DataAccess.DsMergeViews.Merge_View_DependencyRow()

        Dim strCn As String = "M"

        If status_only Then
            strCn = "S"
        End If

        Return CType(mdsViews.Merge_View_Dependency.Select( _
            "dep_type = '" & strCn & "' and " & _
            "dependant_on_view = " & intViewID.ToString, "dep_order"),  _
            Merge_View_DependencyRow())


    End Function

#End Region

#Region " Utilities "

    ''' <summary>
    ''' Returns an array with one slot per column of dr. If translation reports MergerErrorOccurred,
    ''' every slot stays Nothing. Otherwise each non-null value of dr, read after
    ''' TranslateCodeValuesForRow has run, is copied into its slot, and null columns stay Nothing.
    ''' </summary>
    Private Function GetTranslatedCodeValuesForRow(ByVal dr As DataRow, _
            ByVal intMergeViewID As Int32, _
            ByVal blnResetMergeViewTranslations As Boolean, _
            ByVal blnGetEnglish As Boolean, _
            ByRef strProblemFields() As String) As Object()

        GetTranslatedCodeValuesForRow = _
           New Object(dr.Table.Columns.Count - 1) {}

        If TranslateCodeValuesForRow(dr, intMergeViewID, _
                blnResetMergeViewTranslations, blnGetEnglish, strProblemFields) = _
                MergeRowStatus.MergerErrorOccurred Then

            Exit Function

        Else

            Dim i As Int16

            For i = 0 To CType(dr.Table.Columns.Count - 1, Int16)
                If Not dr.IsNull(i) Then
                    GetTranslatedCodeValuesForRow.SetValue(dr(i), i)
                End If
            Next i

        End If

    End Function

    ''' <summary>
    ''' Returns Nothing for a missing row or a row without a table. Otherwise it copies the row and,
    ''' when asked, translates code values on the copy, resetting the view's translations first. The
    ''' source row is not modified by this method.
    ''' </summary>
    Public Function CopyCurrentMergeRow(ByRef row As DataRow, _
            ByVal blnTranslateCodeValues As Boolean, _
            ByVal blnTranslateToEnglish As Boolean, _
            ByVal MergeViewID As Int32, _
            ByRef strUnknownCodeFields() As String) As DataRow

        Dim drResult As DataRow = Nothing
        Dim objFieldValues() As Object

        If row Is Nothing OrElse row.Table Is Nothing Then
            Return Nothing
        Else
            Common.CopyDataRow(row, drResult, -1)

            If blnTranslateCodeValues Then

                objFieldValues = GetTranslatedCodeValuesForRow( _
                    drResult, MergeViewID, True, blnTranslateToEnglish, strUnknownCodeFields)

                SetFieldValuesForRow(drResult, objFieldValues)

            End If

            Return drResult

        End If

    End Function

    ''' <summary>
    ''' Overwrites only columns that are already non-null in dr and whose new value is non-null and
    ''' not blank text. Null columns stay null and blank results never erase data. An all-Nothing
    ''' array, as returned after a translation error, leaves the row unchanged.
    ''' </summary>
    Private Sub SetFieldValuesForRow(ByRef dr As DataRow, _
            ByRef objFieldValues() As Object)
        If objFieldValues Is Nothing OrElse objFieldValues.Length = 0 Then
            Exit Sub
        Else
            Dim i As Short
            For i = 0 To CType(dr.Table.Columns.Count - 1, Int16)
                If Not dr.IsNull(i) AndAlso objFieldValues(i) Is Nothing = False AndAlso _
                    objFieldValues(i).ToString.Trim <> "" Then _
                    dr(i) = objFieldValues(i)
            Next i
        End If

    End Sub

#End Region

#Region " Event Helper "

    ''' <summary>
    ''' Raises MergeRowProcessed every time it is called; this method does not consult
    ''' CaptureEvents.
    ''' </summary>
    Public Sub RaiseMergeRowProcessedEvent(ByVal ViewName As String, ByVal Index As Long, ByVal Total As Long)
        RaiseEvent MergeRowProcessed(ViewName, Index, Total)
    End Sub

#End Region


End Class
