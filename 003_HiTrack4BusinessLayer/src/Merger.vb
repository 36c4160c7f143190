' Merges one import batch into the target database for one facility and protocol, driven by the
' merge views, SQL commands and matchers loaded for a merge level. The constructor records the
' connection strings and facility, then sets MergingLevel, which loads the view definitions and
' one matcher dataset per view. ExecuteBatchMerge calls PrepareForMergeProcess to open the log,
' create connections, load code values, reset counters, load the batch and start a history record.
' It then merges the view with ID 5 alone, translates code values for the level, and merges every
' view without dependencies in view_sequence order, flushing the SQL queue after each view. The
' connections, the current batch, the per-view counters and mCurrentMergeResult are shared by
' these steps, and ClearObjects resets them between merges.
Option Explicit On

Imports HiTrack_4.BusinessLayer.Exceptions
Imports HiTrack_4.BusinessLayer.DataAccess
Imports Aspose.Words
Imports HiTrack_4.BusinessLayer.DataAccess.HT3_USProductionDataSet

Partial Public Class Merger

#Region "Member variables"

    ''' <summary>
    ''' The MergingLevel setter builds this once and refills it for each level; a failed level
    ''' change sets it back to Nothing so the next set rebuilds it.
    ''' </summary>
    Protected WithEvents mdsViews As MergeViewsDataSet ' member variable for Merge_View data
    Protected WithEvents mProtocolEngine As BabyTransitions ' member variable for Transition Protocol Engine Object

    Protected mMCRs As MostConclusiveResults
    Protected mContacts As Contacts
    ''' <summary>
    ''' One matcher dataset per view of the current level, keyed by view name, and replaced whenever
    ''' the level is reloaded.
    ''' </summary>
    Protected mMatchers As MergeMatchers
    Protected mdsMatchHistory As DataAccess.MatchHistoryDataSet
    Protected mblnManualMergeMode As Boolean
    Protected mstrMergeConnect As String ' connection string to staging/presentation database
    Protected mstrCandidateConnect As String ' connection string to CandidateDatabase
    Protected mgidMergingFacility As Guid ' merges are done facility by facility

    ''' <summary>
    ''' The presentation-layer facility given to SetFacility; the constructor passes the merging
    ''' facility for both.
    ''' </summary>
    Private mgidPLFacility As Guid ' merges are done facility by facility
    Protected mgidProtocol As Guid ' merges are done facility by facility
    Protected mstrFacilityID As String

    Protected mBatch As ImportBatch ' Current Batch being merged
    Protected cnnM As SqlClient.SqlConnection    ' Connection to the merge Datbase
    Protected cmdM As SqlClient.SqlCommand       ' command used to pump data to the Merge Datbase
    <System.CLSCompliant(False)> Protected mdsMerge As HT4MergeDataSet
    Protected mdrwMVFields() As DataRow ' rows from merge_view_to_table

    ''' <summary>
    ''' Running outcome of the current merge: ClearObjects resets it to NoRowsToMerge,
    ''' PrepareForMergeProcess to MergeInProgress, and each failing step overwrites it with its own
    ''' status.
    ''' </summary>
    Protected mCurrentMergeResult As BatchStatus ' current status of batch merge
    Protected mgidCurrentMergeHistoryID As Guid ' ID of most recent history row

    Private Const QueueRowLimit As Integer = 4000 'only pull this many rows
    Private Const QueueNotFinished As Int16 = 1

    Public Const UnknownCodeExceptionMessageFlag As String = "uniqueidentifier"

    Public Const SQLFieldMarker As Char = "@"c
    Public Const SQLParentFieldMarker As Char = "|"c
    Public Const SQLGrandParentFieldMarker As Char = "$"c
    Private mblnForceNewMergeProcess As Boolean
    Private mblnCountsAreFresh As Boolean
    Private mblnLoadViewStatusCounts As Boolean
    Private mblnCentralizedDatabase As Boolean ' Set to true if client has is using a Centralized DatabasesEvents

    ' Commands that will be executed on the current target data row for Insert/Delete
    Private mdrwSelectText() As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_View_SQLCommandRow
    Private mdrwInsertText() As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_View_SQLCommandRow
    Private mdrwUpdateText() As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_View_SQLCommandRow
    Private mdrwDeleteText() As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_View_SQLCommandRow

    Private mdteMergeStartDate As Date
    Private mblnAbortMerge As Boolean
    Private mdsMatcherForView As MergeMatcherDataSet
    Private mdsManualMergeCurrentCandidates As HT4MergeDataSet
    Private cnnReal As SqlClient.SqlConnection    ' Connection to the pilot real Datbase
    Private cmdReal As SqlClient.SqlCommand       ' command used to pump data to the pilot real Datbase
    Private cnnHeavyDutyMerge As SqlClient.SqlConnection    ' Connection to the merge Datbase (for SQL command queue)
    Private txReal As SqlClient.SqlTransaction
    Private cmdExecuteSQLQueue As SqlClient.SqlCommand
    ''' <summary>
    ''' Indexed by view ID, like the added count below; the MergingLevel setter sizes both to the
    ''' level's highest view ID plus one, and they are zeroed before each merge.
    ''' </summary>
    Private lngViewMatchedCount() As Long   ' will save the list of all the matches we
    Private lngViewAddedCount() As Long   ' will save the list of all the matches we

    Public TotalRowsMerged As Long

    Private mintLogFileNumber As Integer
    Private mstrLogFilePath As String
    Private mblnNoErrors As Boolean
    Private intCandidateConnectionTimeout As Int16
    Private intMergeConnectionTimeout As Int16
    Private intLongTimeout As Int16
    Private mstrCurrentUserName As String
    Private htViewBatchCommands() As Hashtable
#End Region

#Region "member functions"  ' member functions shared amongst classes - catch all section
    Public Event RowMerged As RowMergedEventHandler
    Public Event MergeError As MergeErrorEventHandler
    Public Event MergeAborted As MergeAbortedEventHandler
    Public Event BabyTransitionProcessed As BabyTransitionProcessedEventHandler
    Public Event MergeRowProcessed As MergeRowProcessedEventHandler
    Public Event LetterGenerationRequest As LetterGenerationRequestEventHandler

    ''' <summary>
    ''' Candidate (main) and merge database connections, the facility and protocol being merged,
    ''' the log file and the merge level, whose views and matchers are loaded here. An empty merge
    ''' connection is taken from the main one.
    ''' </summary>
    Public Sub New(ByVal strCandidateConnect As String, ByVal strMergeConnect As String, ByVal gidMergingFacility As Guid, _
                   ByVal gidProtocol As Guid, ByVal strLogFilePath As String, ByVal intMergeLevel As Short, ByVal strCurrentUserName As String)
        mstrCandidateConnect = strCandidateConnect
        If strMergeConnect = "" Then strMergeConnect = Common.MergeConnectionStringFromMain(strCandidateConnect)
        mstrMergeConnect = strMergeConnect
        mstrLogFilePath = strLogFilePath
        SetFacility(gidMergingFacility, gidMergingFacility, gidProtocol, False, strCurrentUserName)
        MergingLevel = CType(intMergeLevel, MergeLevel)
    End Sub

    Private mblnCaptureEvents As Boolean
    ' {} around a guid in think is a control character for translate!    
    Private Sub SetupMergingFacilityIDVar()
        ' Gives the same text SetFacility stores: the merging facility GUID with any braces
        ' removed.
        mstrFacilityID = mgidMergingFacility.ToString
        mstrFacilityID = mstrFacilityID.Replace("{", "")
        mstrFacilityID = mstrFacilityID.Replace("}", "")
    End Sub

    Public ReadOnly Property Facility() As Guid
        Get
            Return mgidMergingFacility
        End Get
    End Property
    Public ReadOnly Property Protocol() As Guid
        Get
            Return mgidProtocol
        End Get
    End Property

    Public Property CurrentUser() As Guid
        Get
            ' Kept apart from the user name string that the constructor and SetFacility record for
            ' sessions and logging.
            Return gidCurrentUser
        End Get
        Set(ByVal value As Guid)
            gidCurrentUser = value
        End Set
    End Property

#End Region


#Region "member functions-setup,initialize,shutdown" ' initializes objects

    Private mblnLogUnknownCodes As Boolean


    Private mdsRules As TranslatorRulesDataSet


    Private mcmdFindCodeValue As SqlClient.SqlCommand
    Private mdaFindCodeValue As SqlClient.SqlDataAdapter
    Private mdrwCVMs() As DataRow
    Private mdsCodeValues As DataSet

    Private lngRecurseLevel As Long
    Public Const TemporaryCandidateTableName As String = "Merge"
    Private mmlMergingLevel As MergeLevel
    ''' <summary>
    ''' Tracking status IDs built from the static status constants, made once for each Merger.
    ''' </summary>
    Private gidInProgress As New Guid(HiTrack_4.StaticData.TrackingStatus.In_Progress)
    Private gidCompletedTracking As New Guid(HiTrack_4.StaticData.TrackingStatus.Complete)
    Private gidCurrentUser As Guid
    Public Const UpdateMergerStatusPlaceHolder As String = "merge_status = XXX"
    Private vm As SubjectViewMerger
    Private MatchRoot As MergeKeyMatch
    Public CurrentMatch As MergeKeyMatch
    Public ProcessAutoRisks As Boolean
    Private HTBLSettings As Settings
    Private mAssociation_Method As System_User_Person_Association_Method

    Public Property MergingLevel() As MergeLevel
        Get
            Return mmlMergingLevel
        End Get
        Set(ByVal value As MergeLevel)
            Dim blnNewViews As Boolean
            Dim drwView As DataRow
            Dim dsMatcher As MergeMatcherDataSet
            Dim htParams As Hashtable
            Dim intMaxViewID As Int16
            ' The views and matchers are reloaded only when the level really changes or the views
            ' dataset was just created, so setting the same level twice costs nothing.
            Try
                blnNewViews = False
                ' The views dataset is built when missing, with the facility current at that time.
                ' Neither ClearObjects nor SetFacility replaces it.
                If mdsViews Is Nothing Then
                    mdsViews = New MergeViewsDataSet(MergeConnectString(False), mgidMergingFacility)
                    blnNewViews = True
                End If
                ' mmlMergingLevel takes the new value before the fill; if the fill then fails, the
                ' catch clears mdsViews so the next set reloads even for this same level.
                If value <> mmlMergingLevel OrElse blnNewViews Then
                    mmlMergingLevel = value
                    htParams = New Hashtable
                    mdsViews.Clear()
                    htParams.Add("merge_level", CInt(mmlMergingLevel))
                    ' All four view tables are filtered by merge_level, so the SQL commands and
                    ' fields always belong to the level just stored.
                    mdsViews.Fill(htParams, New String() {"Merge_View", "Merge_View_SQLCommand", "Merge_View_Dependency", "Merge_View_Field"})
                    ' A level with no SQL commands cannot merge anything; this exception is caught
                    ' below and rethrown wrapped in a HiTrackException.
                    If mdsViews.Merge_View_SQLCommand.Rows.Count = 0 Then
                        Throw New IllegalParameterException("Invalid Merge Level: No SQL Commands loaded. ML=" & value.ToString)
                    End If
                    If Not mMatchers Is Nothing Then mMatchers = Nothing
                    mMatchers = New MergeMatchers
                    intMaxViewID = 0
                    For Each drwView In mdsViews.Tables("Merge_View").Rows
                        ' Each matcher dataset is bound to one view ID and the current facility,
                        ' then filled with that view's filters and match clues for this level.
                        dsMatcher = New MergeMatcherDataSet(MergeConnectString(False), CInt(drwView("ID")), mgidMergingFacility)
                        htParams = New Hashtable
                        htParams.Add("for_view_id", drwView("ID"))
                        htParams.Add("merge_level", CInt(mmlMergingLevel))
                        dsMatcher.Fill(htParams, New String() {"Merge_View_Filter", "Match_Clue"})
                        mMatchers.Add(dsMatcher, CStr(drwView("view_name")))
                        dsMatcher = Nothing
                        ' Tracks the highest view ID; for views 1, 3 and 7 it ends at 7, and the
                        ' ReDims below give both counter arrays indexes 0 to 7, one slot per
                        ' possible view ID.
                        If drwView("id") > intMaxViewID Then intMaxViewID = CShort(drwView("id"))
                    Next
                    ReDim lngViewAddedCount(intMaxViewID)
                    ReDim lngViewMatchedCount(intMaxViewID)
                End If
            Catch ex As Exception
                ' Dropping the views dataset forces a full rebuild on the next set, so a
                ' half-filled dataset is never reused.
                mdsViews = Nothing
                Throw New HiTrackException("could not change/set merge level:" & ex.Message)
            End Try
        End Set
    End Property

    Public Property CandidateConnectionTimeout() As Int16
        Get
            Return intCandidateConnectionTimeout
        End Get
        Set(ByVal value As Int16)
            intCandidateConnectionTimeout = value
        End Set
    End Property

    Public Property MergeConnectionTimeout() As Int16
        Get
            Return intMergeConnectionTimeout
        End Get
        Set(ByVal value As Int16)
            intMergeConnectionTimeout = value
        End Set
    End Property

    Public Property LongConnectionTimeOut() As Int16
        Get
            Return intLongTimeout
        End Get
        Set(ByVal value As Int16)
            intLongTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Resets merge state and drops the connections and commands so that InitDBObjects rebuilds
    ''' them; the views, matchers, batch, rules, settings and code value objects are kept.
    ''' </summary>
    Public Sub ClearObjects()
        Dim intView As Int16
        Try
            ' Errors while closing are ignored so the reset below always runs.
            If Not IsNothing(cnnReal) Then
                If cnnReal.State = ConnectionState.Open Then cnnReal.Close()
            End If
            If Not IsNothing(cnnM) Then
                If cnnM.State = ConnectionState.Open Then cnnM.Close()
            End If
            If Not IsNothing(cnnHeavyDutyMerge) Then
                If cnnHeavyDutyMerge.State = ConnectionState.Open Then cnnHeavyDutyMerge.Close()
            End If
        Catch ex As Exception
        End Try
        mblnManualMergeMode = False
        cnnM = Nothing
        cmdM = Nothing
        mdrwMVFields = Nothing
        mCurrentMergeResult = BatchStatus.NoRowsToMerge
        mdrwSelectText = Nothing
        mdrwInsertText = Nothing
        mdrwUpdateText = Nothing
        mdrwDeleteText = Nothing
        mblnAbortMerge = False
        mdsMatcherForView = Nothing
        cnnReal = Nothing
        cmdReal = Nothing
        cnnHeavyDutyMerge = Nothing
        txReal = Nothing
        cmdExecuteSQLQueue = Nothing
        ' The counter arrays are zeroed but not resized; they stay Nothing until MergingLevel has
        ' been set.
        If Not lngViewAddedCount Is Nothing Then
            For intView = 0 To lngViewAddedCount.Length - 1
                lngViewAddedCount(intView) = 0
                lngViewMatchedCount(intView) = 0
            Next
        End If
        TotalRowsMerged = 0
        ' A log file number of -1 marks that no log file is open.
        mintLogFileNumber = -1
        mblnNoErrors = True
    End Sub

    Public Function InitDBObjects(ByRef strMessage As String) As Boolean
        ' A missing facility throws instead of returning False, because the queue command below
        ' binds the facility ID.
        If mgidMergingFacility.Equals(Guid.Empty) Then
            Throw New IllegalParameterException("InitDBObjects: Programming error: Facility not set")
        End If
        Try
            ' Connections and commands are only created here, not opened, and existing ones are
            ' reused, so repeated calls are cheap.
            If cnnReal Is Nothing Then
                cnnReal = New SqlClient.SqlConnection(mstrCandidateConnect)
                cmdReal = New SqlClient.SqlCommand
                cmdReal.Connection = cnnReal
                cmdReal.CommandType = CommandType.Text
                cmdReal.CommandTimeout = intCandidateConnectionTimeout
            End If
            If cnnM Is Nothing Then
                cnnM = New SqlClient.SqlConnection(MergeConnectString(False))
                cmdM = New SqlClient.SqlCommand
                cmdM.Connection = cnnM
                cmdM.CommandType = CommandType.Text
                cmdM.CommandTimeout = intMergeConnectionTimeout
            End If
            ' The queue connection uses MergeConnectString(True), a separate connection from cnnM.
            If cnnHeavyDutyMerge Is Nothing Then cnnHeavyDutyMerge = New SqlClient.SqlConnection(MergeConnectString(True))
            If cmdExecuteSQLQueue Is Nothing Then
                cmdExecuteSQLQueue = New SqlClient.SqlCommand
                cmdExecuteSQLQueue.Connection = cnnHeavyDutyMerge
                cmdExecuteSQLQueue.CommandType = CommandType.StoredProcedure
                cmdExecuteSQLQueue.CommandText = "[procExecuteSQLQueueForView]"
                cmdExecuteSQLQueue.Parameters.Add("@view_id", SqlDbType.Int, 4)
                ' The facility is fixed when this command is made; ClearObjects drops the command
                ' so the next call binds the current facility.
                cmdExecuteSQLQueue.Parameters.Add("@facility_id", SqlDbType.UniqueIdentifier, 16).Value = mgidMergingFacility
                cmdExecuteSQLQueue.Parameters.Add("@batch_id", SqlDbType.UniqueIdentifier, 16)
                ' The row limit is sent and read back, so the stored procedure can report a value
                ' to its caller.
                cmdExecuteSQLQueue.Parameters.Add("@rowlimit", SqlDbType.Int, 4).Direction = ParameterDirection.InputOutput
                cmdExecuteSQLQueue.CommandTimeout = intLongTimeout
            End If
        Catch ex As Exception
            ' Only failures in this block return False, with the reason appended to the caller's
            ' message; the settings and dataset loads below throw instead.
            strMessage = strMessage & "Cannot InitDBObjects:" & ex.Message
            Return False
        End Try
        If HTBLSettings Is Nothing Then HTBLSettings = New Settings(mstrCandidateConnect, mstrCurrentUserName, intCandidateConnectionTimeout)
        ' The code value lookups and the match history the merge reads, made once like the objects above.
        If mcmdFindCodeValue Is Nothing Then
            mcmdFindCodeValue = New SqlClient.SqlCommand
            mcmdFindCodeValue.CommandTimeout = intCandidateConnectionTimeout
            mdaFindCodeValue = New SqlClient.SqlDataAdapter
        End If
        If mdsRules Is Nothing Then
            mdsRules = New TranslatorRulesDataSet(mstrCandidateConnect, MergeConnectString(False), False)
            mdsRules.SetSessionVariables(mstrCurrentUserName, intMergeConnectionTimeout)
            ' Constraints are turned off before filling so the mapping rows load even if they
            ' break the dataset's declared constraints.
            mdsRules.EnforceConstraints = False
            mdsRules.Fill(New Hashtable, New String() {"Code_Value_Mapping"})
        End If
        If mdsMatchHistory Is Nothing Then
            mdsMatchHistory = New MatchHistoryDataSet(mstrCandidateConnect)
            mdsMatchHistory.SetSessionVariables(mstrCurrentUserName, intMergeConnectionTimeout)
        End If
        ' Read again on each call, so a change to the centralized database setting applies to the
        ' next merge.
        mblnCentralizedDatabase = Common.GetCentralized_DatabaseParameter(HTBLSettings)
        Return True
    End Function

    Public Sub SetFacility(ByVal gidMergingFacility As Guid, ByVal gidPresentationLayerFacility As Guid, ByVal gidProtocol As Guid, ByVal blnClearObjects As Boolean, ByVal strCurrentUserName As String)
        ' Clearing first drops connections and the queue command that were built for the previous
        ' facility.
        If blnClearObjects Then ClearObjects()
        mgidMergingFacility = gidMergingFacility
        ' Braces are stripped from the GUID text, as in SetupMergingFacilityIDVar.
        mstrFacilityID = mgidMergingFacility.ToString
        mstrFacilityID = mstrFacilityID.Replace("{", "")
        mstrFacilityID = mstrFacilityID.Replace("}", "")
        mgidProtocol = gidProtocol
        mgidPLFacility = gidPresentationLayerFacility
        mstrCurrentUserName = strCurrentUserName
    End Sub

    Private Function PrepareBatch(ByVal gidBatchID As Guid) As BatchStatus
        ' The same batch ID reuses the loaded batch and only refreshes the association method; any
        ' other ID loads a new ImportBatch.
        If Not mBatch Is Nothing Then
            If gidBatchID.Equals(mBatch.GetBatchID()) Then
                mAssociation_Method = mBatch.System_Person_Association_Method
                Return BatchStatus.MergeInProgress
            End If
            mBatch = Nothing
        End If
        mBatch = New ImportBatch(MergeConnectString(False), mstrCurrentUserName, intMergeConnectionTimeout)
        ' A batch that fails to load is logged and reported as ErrorOccured, which stops the merge
        ' before a history record is written.
        If Not mBatch.LoadBatch(gidBatchID, mgidMergingFacility, Date.Parse("1/1/2000"), False) Then
            LogMergeError("Could not load batch :", 0, gidBatchID.ToString)
            Return BatchStatus.ErrorOccured
        Else
            mAssociation_Method = mBatch.System_Person_Association_Method
            Return BatchStatus.MergeInProgress
        End If
    End Function

    ' describes a connection string for the log without its credentials
    Private Shared Function DescribeConnectStringForLog(ByVal strConnect As String) As String
        Try
            ' Only server and catalog are kept; an unparseable string returns a placeholder so
            ' that logging a failure cannot itself throw.
            Dim csb As New SqlClient.SqlConnectionStringBuilder(strConnect)
            Return csb.DataSource & "/" & csb.InitialCatalog
        Catch ex As Exception
            Return "(unreadable connection string)"
        End Try
    End Function

    Private Function PrepareForMergeProcess(ByVal gidBatchId As Guid, ByVal mlBatchMergeLevel As MergeLevel, ByRef strMessage As String) As BatchStatus
        Dim dteMergeStarted As Date
        ' Per-merge state is reset first so that nothing from an earlier run on this Merger
        ' carries over.
        mblnAbortMerge = False
        TotalRowsMerged = 0
        lngRecurseLevel = 0
        mCurrentMergeResult = BatchStatus.MergeInProgress
        mdteMergeStartDate = Now
        ' The log opens before the connections so that their failure can be logged; each failure
        ' path below closes it again.
        OpenLogFile()
        LogMessage("Merge Started ", "Level:" & mlBatchMergeLevel.ToString)
        Dim intView As Int16
        If Not InitDBObjects(strMessage) Then
            LogMessage("Could not init connections", "merge = " & DescribeConnectStringForLog(MergeConnectString(False)))
            CloseLogFile()
            mCurrentMergeResult = BatchStatus.BadConnections
        Else
            If Not LoadCodeTableValues(True, False) Then
                LogMessage("Could load code table values", "merge = " & DescribeConnectStringForLog(MergeConnectString(False)) & " real = " & DescribeConnectStringForLog(mstrCandidateConnect))
                CloseLogFile()
                mCurrentMergeResult = BatchStatus.ErrorOccured
            End If
        End If
        ' BadConnections or ErrorOccured end the preparation here, before the level and batch are
        ' touched.
        If mCurrentMergeResult <> BatchStatus.MergeInProgress Then Return mCurrentMergeResult
        Try
            ' The level must be set before the counters are zeroed, because the setter may ReDim
            ' them; a failed set closes the log and rethrows to the caller.
            MergingLevel = mlBatchMergeLevel
        Catch
            CloseLogFile()
            Throw
        End Try
        For intView = 0 To lngViewAddedCount.Length - 1
            lngViewAddedCount(intView) = 0
            lngViewMatchedCount(intView) = 0
        Next
        ' From here on the result is the batch status; a failed load returns at once.
        mCurrentMergeResult = PrepareBatch(gidBatchId)
        If Not mCurrentMergeResult = BatchStatus.MergeInProgress Then
            Return mCurrentMergeResult
        Else
            ' Always true at this point; only a MergeInProgress batch gets a history record.
            If mCurrentMergeResult = BatchStatus.MergeInProgress Then
                ' FacilityAlreadyMerging means another merge for this facility is running; the
                ' caller is told to try later, with the date BeginMergeHistoryRecord leaves in
                ' dteMergeStarted.
                mCurrentMergeResult = BeginMergeHistoryRecord(dteMergeStarted, gidBatchId)
                If mCurrentMergeResult = BatchStatus.FacilityAlreadyMerging Then
                    strMessage = strMessage & "A merge for your facility (started on " & dteMergeStarted.ToString & ") is already in progress.  Please try again later.  "
                    CloseLogFile()
                End If
            End If
            Return mCurrentMergeResult
        End If
    End Function

    Private Function PrepareMergeDataForMergeLevel() As Boolean
        Dim bsTranslateResult As BatchStatus
        Dim blnUpstreamTranslated As Boolean
        Dim strWaiting As String
        Dim blnCaptureEvents As Boolean
        Dim blnXMLTranslate As Boolean
        ' Conversion into a blank database skips code value translation entirely.
        If mmlMergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
            Return True
        Else
            strWaiting = ""
            blnUpstreamTranslated = False
            If mmlMergingLevel = MergeLevel.HT4X_Upstream_Transfer_Data Then
                Try
                    ' Upstream transfers translate with a timeout argument of 0 and the flag set;
                    ' any data left waiting comes back in strWaiting.
                    bsTranslateResult = mdsMerge.TranslateCodeValuesForBatch(cnnHeavyDutyMerge, mBatch.GetBatchID(), mgidMergingFacility, 0, True, strWaiting, mAssociation_Method, mmlMergingLevel)
                    If strWaiting <> "" Then
                        ' Event capture is switched off only while the waiting data is logged,
                        ' then restored to its previous value.
                        blnCaptureEvents = mblnCaptureEvents
                        mblnCaptureEvents = False
                        LogMergeError("Data waiting:", 0, strWaiting & " (guids) in db")
                        mblnCaptureEvents = blnCaptureEvents
                    End If
                    blnUpstreamTranslated = True
                Catch ex As Exception
                    LogMergeError("Prep4ML: Could not translate code values for HT4:", 0, ex.Message)
                    Return False
                End Try
            Else
                Try
                    ' Every other level translates with the long timeout and the flag cleared.
                    bsTranslateResult = mdsMerge.TranslateCodeValuesForBatch(cnnHeavyDutyMerge, mBatch.GetBatchID(), mgidMergingFacility, LongConnectionTimeOut, False, strWaiting, mAssociation_Method, mmlMergingLevel)
                    blnUpstreamTranslated = False
                Catch ex As Exception
                    LogMergeError("Could not create Translate Code Values:" & ex.Message, 0, ex.Message)
                    Return False
                End Try
            End If
            ' XML batches get a second pass whose flag is the opposite of the upstream flag: True
            ' after a normal translation, False after an upstream one.
            If mBatch.IsXMLBatch Then
                blnXMLTranslate = False
                If blnUpstreamTranslated Then
                    blnXMLTranslate = False
                Else
                    blnXMLTranslate = True
                End If
                Try
                    ' The result of this pass is not kept; only an exception makes the preparation
                    ' fail.
                    mdsMerge.TranslateCodeValuesForBatch(cnnHeavyDutyMerge, mBatch.GetBatchID(), mgidMergingFacility, 0, blnXMLTranslate, strWaiting, mAssociation_Method, mmlMergingLevel)
                Catch ex As Exception
                    LogMergeError("Could not create Translate Code Values in XML:" & ex.Message, 0, ex.Message)
                    Return False
                End Try
            End If
            ' Success is judged on the first translation's status; ErrorOccured is reported as a
            ' failed foreign key check.
            If bsTranslateResult = BatchStatus.ErrorOccured Then
                LogMergeError("Prep4ML: Could not check foreign keys in merge db", 0, "N-A")
                Return False
            Else
                Return True
            End If
        End If
    End Function

#End Region

#Region "member functions - data access level 1 - datarow manipulation"

#End Region

#Region "member functions - data access level 2 - table manipulation"

#End Region

#Region "lookup functions"

#End Region

#Region "member functions - purge and prune"

#End Region

#Region "Main function - public - BatchMerge"

    Public Function ExecuteBatchMerge(ByVal gidBatchID As Guid, ByVal blnManualMerge As Boolean, ByVal blnPurgeOkRowsAfterMerged As Boolean, ByVal mlMergeLevel As MergeLevel, ByRef strMessage As String) As BatchStatus
        ' Cached rows from any earlier merge are cleared before the batch is prepared.
        ClearAllCachedMergeRows()
        mblnManualMergeMode = blnManualMerge
        Dim drwViews() As DsMergeViews.Merge_ViewRow
        Dim intView As Integer
        ' Preparation opens the log, connections, batch and history record; any status other than
        ' MergeInProgress closes the log and is returned unchanged.
        Dim bsResult As BatchStatus = PrepareForMergeProcess(gidBatchID, mlMergeLevel, strMessage)
        Dim bsViewResult As BatchStatus
        If Not bsResult = BatchStatus.MergeInProgress Then
            strMessage = strMessage & "An error occurred while preparing to merge."
            CloseLogFile()
            Return bsResult
        Else
            Try
            vm = New SubjectViewMerger(Me, mblnCaptureEvents)
            ' The view with ID 5 is merged alone, before code translation and before the facility
            ' and protocol are set on the data.
            drwViews = CType(mdsViews.Merge_View.Select("ID=" & CStr(5), "view_sequence"), DsMergeViews.Merge_ViewRow())
            bsResult = vm.ExecuteMergeForView(drwViews(0), True, MatchRoot, Nothing)
            ' The queued SQL from that first view runs before the result is checked, so its
            ' statements execute even when the merge then stops.
            ExecuteSQLQueue(0)
            ' These statuses end the whole merge after this first view; any other status goes on
            ' to the remaining views.
            If bsResult = BatchStatus.BadConnections OrElse bsResult = BatchStatus.ErrorOccured OrElse bsResult = BatchStatus.FacilityAlreadyMerging OrElse bsResult = BatchStatus.UserAbortedBecauseOfError OrElse bsResult = BatchStatus.WaitingForManualResolution Then
                mCurrentMergeResult = bsResult
                CleanUpMergeProcess(False)
                Return bsResult
            Else
                ' A translation failure returns whatever CleanUpMergeProcess reports, without
                ' setting mCurrentMergeResult here.
                If Not PrepareMergeDataForMergeLevel() Then
                    Return CleanUpMergeProcess(False)
                Else
                    If Not SetFacilityAndProtocolForData() Then
                        mCurrentMergeResult = BatchStatus.ErrorOccured
                        CleanUpMergeProcess(False)
                        Return BatchStatus.ErrorOccured
                    Else
                        ' Only views with MVDeps=0 are merged from this loop, in view_sequence
                        ' order.
                        drwViews = CType(mdsViews.Merge_View.Select("MVDeps=0", "view_sequence"), DsMergeViews.Merge_ViewRow())
                        For intView = 0 To drwViews.Length - 1
                            bsViewResult = vm.ExecuteMergeForView(drwViews(intView), True, MatchRoot, Nothing)
                            If bsViewResult = BatchStatus.ErrorOccured Then
                                mCurrentMergeResult = BatchStatus.ErrorOccured
                                Exit For
                            End If
                            ' Unknown codes do not stop the loop; they replace only a
                            ' MergeInProgress or WaitingForManualResolution result, so an earlier
                            ' failure status is kept.
                            If bsViewResult = BatchStatus.UnknownCodesExist Then
                                If mCurrentMergeResult = BatchStatus.MergeInProgress OrElse mCurrentMergeResult = BatchStatus.WaitingForManualResolution Then
                                    mCurrentMergeResult = BatchStatus.UnknownCodesExist
                                End If
                            Else
                                If bsViewResult = BatchStatus.WaitingForManualResolution Then
                                    mCurrentMergeResult = BatchStatus.WaitingForManualResolution
                                    Exit For
                                End If
                                If bsViewResult = BatchStatus.BadConnections Then
                                    mCurrentMergeResult = BatchStatus.BadConnections
                                    Exit For
                                End If
                                If bsViewResult = BatchStatus.UserAbortedBecauseOfError Then
                                    mCurrentMergeResult = BatchStatus.UserAbortedBecauseOfError
                                    Exit For
                                End If
                            End If
                            ' A requested abort stops the loop only when AbortMerge returns True;
                            ' otherwise the next view is merged.
                            If mblnAbortMerge Then
                                If AbortMerge(CShort(drwViews(intView).ID), drwViews(intView).view_name) Then
                                    Exit For
                                End If
                            End If
                            ' The queue is flushed after each view, so each view's statements are
                            ' executed before the next view is merged.
                            ExecuteSQLQueue(0)
                        Next
                        ' A final flush covers a loop left early by Exit For, which skips the
                        ' flush inside it.
                        ExecuteSQLQueue(0)
                        If mCurrentMergeResult = BatchStatus.MergeInProgress AndAlso MergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
                            ' Bulk insertion runs only for a conversion level whose views all
                            ' finished cleanly; if it fails, rows are not purged.
                            If Not BulkInsertConversionData() Then blnPurgeOkRowsAfterMerged = False
                        End If
                        ' The caller gets the status CleanUpMergeProcess returns, with purging
                        ' only if it was asked for and still allowed.
                        Return CleanUpMergeProcess(blnPurgeOkRowsAfterMerged)
                    End If
                End If
            End If
            Catch ex As Exception
                ' A merge that throws ends as an error, as a failed view does: its history row and
                ' its log are closed before the exception goes on to the caller.
                LogMergeError("Merge failed", 0, ex.Message)
                mCurrentMergeResult = BatchStatus.ErrorOccured
                CleanUpMergeProcess(False)
                Throw
            End Try
        End If
    End Function

#End Region
End Class
