Partial Public Class BabyTransitions
    ''' <summary>
    ''' Typed dataset holding the current baby's tables. SetCurrentBaby clears and refills it for
    ''' each baby. The transition methods add history rows to it and save them, and they read
    ''' Possible_Transitions and the qualified auto table from it.
    ''' </summary>
    Protected mBabyXnsDataSet As BabyTransitionsDataSet
    ''' <summary>
    ''' Shared connection used by every prepared command built in the constructor. Most methods open
    ''' it only when it is closed and close it after their work. LogUserView and TextTrackingStatus
    ''' close it only if they were the ones that opened it.
    ''' </summary>
    Protected cnnHT4 As System.Data.SqlClient.SqlConnection
    Protected cmdUpdateBabyState As System.Data.SqlClient.SqlCommand
    Protected cmdUpdateBabyTrackingStatus As System.Data.SqlClient.SqlCommand
    Protected cmdBrokenApptCheck As System.Data.SqlClient.SqlCommand
    Private cmdClassification As System.Data.SqlClient.SqlCommand
    Protected cmdDemiseBaby As System.Data.SqlClient.SqlCommand
    Protected cmdGetNextGuid As System.Data.SqlClient.SqlCommand
    Private cmdLogUserView As System.Data.SqlClient.SqlCommand
    Protected mstrConnectString As String
    Protected mstrMessages As String
    Protected mstrCurStateName As String
    ''' <summary>
    ''' The current baby's id, protocol state and tracking status. SetCurrentBaby sets all three,
    ''' and each transition taken updates the state and tracking status as it goes.
    ''' </summary>
    Protected mguidForBabyid As System.Guid
    Protected mguidCurrentBabyState As System.Guid
    Protected mgidCurrentTrackingStatus As System.Guid
    ''' <summary>
    ''' Dataset "XnsTaken" with a single table "transitions" holding one Guid column,
    ''' transition_code. ClearTakenTransitions creates it on first use and empties it afterwards.
    ''' Both TakeManualTransition and TakeAutoTransitions return it to the caller.
    ''' </summary>
    Protected mdsXnsTaken As System.Data.DataSet
    ''' <summary>
    ''' Holds the action text of the last transition taken, in the comma-separated form that
    ''' ProcessTransitionActionForCurrentBaby parses, such as "RA" followed by a Guid.
    ''' SetCurrentBaby resets it to empty.
    ''' </summary>
    Protected strCurrentTransitionAction As String
    ''' <summary>
    ''' Counts the auto transitions taken in one chain for the current baby, and AutoTransition
    ''' stops recursing at 30. It is reset by ClearTakenTransitions and by SetCurrentBaby when the
    ''' baby id changes, but not when the same baby is reloaded.
    ''' </summary>
    Protected lngTransitionsTaken As Long
    ''' <summary>
    ''' When False, SetCurrentBaby leaves out the Recommended_Action_Template and HasRisk tables.
    ''' The constructor sets it to True.
    ''' </summary>
    Protected mblnLoadRATs As Boolean
    ''' <summary>
    ''' The default of 60 is overwritten by the db_timeout the constructor receives. It is passed to
    ''' every BabyTransitionsDataSet and ClassificationDataSet created later.
    ''' </summary>
    Private mintConnectionTimeout As Short = 60
    Private mstrCurrentUser As String = ""
    ''' <summary>
    ''' Set by SetCurrentBaby from procIsBabyDeceased. TakeAutoTransitions takes no transitions
    ''' while it is True.
    ''' </summary>
    Private m_blnDeceased As Boolean
    ''' <summary>
    ''' Loaded once in the constructor. Its EHDI_Stage table drives UpdateBabyClassifications, and
    ''' its ClassificationsByProtocol table maps a stage and protocol to classification codes in
    ''' DeleteClassificationsForStage.
    ''' </summary>
    Private m_ClassificationMetaData As System.Data.DataSet
    ''' <summary>
    ''' Set to True by failing steps, and cleared only by the constructor and SetCurrentBaby. It is
    ''' read together with Messages.
    ''' </summary>
    Public ErrorsExist As Boolean

    ''' <summary>
    ''' Raised by UpdateClassificationsMultiBaby before each baby, with a 1-based position and the
    ''' total row count.
    ''' </summary>
    Public Delegate Sub MultiBabyProcessedCountEventHandler(ByVal Current As Long, ByVal Total As Long)
    Public Event MultiBabyProcessedCount As MultiBabyProcessedCountEventHandler

    ''' <summary>
    ''' Raised by TakeAutosForMultiBaby after a baby's auto transitions succeed, carrying that
    ''' baby's id as text.
    ''' </summary>
    Public Delegate Sub BabyProcessedEventHandler(ByVal strMessage As String)
    Public Event BabyProcessed As BabyProcessedEventHandler


    Public Function getRecomActionXml(ByVal babyId As Guid, ByVal facilityid As Guid, ByVal allow_Lregen As Boolean, ByVal include_ip_inletters As Boolean) As String
        ' Serializes the dataset built by getRecomActionDS, so both methods return the same
        ' content.
        Return getRecomActionDS(babyId, facilityid, allow_Lregen, include_ip_inletters).GetXml()
    End Function
    ''' <summary>
    ''' Builds a new dataset separate from mBabyXnsDataSet with a fixed timeout of 30. The
    ''' instance's loaded baby is therefore left untouched. Both Boolean flags go to the fill
    ''' parameters as "Y" or "N".
    ''' </summary>
    Public Function getRecomActionDS(ByVal babyId As Guid, ByVal facilityid As Guid, ByVal allow_Lregen As Boolean, ByVal include_ip_inletters As Boolean) As BabyTransitionsDataSet

        Dim B_pars As New Collections.Hashtable
        Dim BaRADS As New BabyTransitionsDataSet(mstrConnectString, mstrCurrentUser, 30)
        B_pars.Add("baby_id", babyId)
        B_pars.Add("facility_id", facilityid)
        If allow_Lregen = True Then
            B_pars.Add("allow_lregen", "Y")
        Else
            B_pars.Add("allow_lregen", "N")
        End If
        If include_ip_inletters = True Then
            B_pars.Add("include_ipl", "Y")
        Else
            B_pars.Add("include_ipl", "N")
        End If

        ' The parameter table is passed along with three table names: Recommended_Action_Template,
        ' HasRisk and BabyMessages.
        BaRADS.Fill(B_pars, "Recommended_Action_Template", "HasRisk", "BabyMessages")
        Return BaRADS
    End Function

    Private Function SaveStateHistoryRecord() As Boolean
        Return SaveHistory("State_History")
    End Function

    Private Function SaveTrackingStatusHistoryRecord() As Boolean
        Return SaveHistory("Tracking_Status_History")
    End Function

    ''' <summary>
    ''' Saves the pending rows of the named history table through UpdateWithParams. A
    ''' Tracking_Status_History save gets an extra facility_id parameter set to DBNull. It returns
    ''' False on concurrency, SQL and HiTrackException failures, after storing the message and
    ''' setting ErrorsExist.
    ''' </summary>
    Private Function SaveHistory(ByVal strHistoryTableName As String) As Boolean
        Dim ht As Collections.Hashtable
        Try
            ht = New Collections.Hashtable
            If strHistoryTableName = "Tracking_Status_History" Then
                ht.Add("facility_id", System.DBNull.Value)
            End If
            Me.mBabyXnsDataSet.UpdateWithParams(ht, strHistoryTableName)
        Catch dcx As Exceptions.DBConcurrencyException
            Me.mstrMessages = dcx.ErrorsAsMessage
            Me.ErrorsExist = True
            Return False
        Catch dbe As Exceptions.DBNonExistantRowException
            Me.mstrMessages = dbe.Message
            Me.ErrorsExist = True
            Return True
        Catch sqlX As System.Data.SqlClient.SqlException
            Me.mstrMessages = sqlX.Message
            Me.ErrorsExist = True
            Return False
        Catch hitrakx As Exceptions.HiTrackException
            Me.mstrMessages = hitrakx.Message
            Me.ErrorsExist = True
            Return False
        End Try
        Return True
    End Function

    Public Property LoadRecommendedActionTemplates() As Boolean
        Get
            Return Me.mblnLoadRATs
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnLoadRATs = Value
        End Set
    End Property
    ''' <summary>
    ''' Reads the current baby's tracking status from its baby row, for callers that passed
    ''' Guid.Empty. A baby without a row or a status keeps Guid.Empty.
    ''' </summary>
    Private Sub DetermineTrackingStatus()
        ' Runs on its own short-lived connection rather than cnnHT4. The NOLOCK read does not wait
        ' on locks held by other sessions. The scalar is parsed through its text form into a Guid.
        Using cmd As New System.Data.SqlClient.SqlCommand("select tracking_status from baby with (NOLOCK) where id = @baby_id", New System.Data.SqlClient.SqlConnection(mstrConnectString))
            cmd.Parameters.AddWithValue("@baby_id", mguidForBabyid)
            cmd.Connection.Open()
            Try
                Dim o As Object = cmd.ExecuteScalar()
                If o IsNot Nothing AndAlso Not o Is DBNull.Value Then
                    mgidCurrentTrackingStatus = New Guid(o.ToString)
                End If
            Finally
                cmd.Connection.Close()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Makes the given baby current. It resets errors, messages and the action text, clears every
    ''' table in mBabyXnsDataSet and refills it by baby_id. It also fills in a missing tracking
    ''' status and records whether the baby is deceased. It returns False when the baby id is
    ''' unknown or any step throws.
    ''' </summary>
    Public Function SetCurrentBaby(ByVal gidForBabyID As Guid, ByVal gidCurrentBabyState As Guid, ByVal gidCurrentTrackingStatus As Guid) As Boolean
        ' The counter is reset only when the baby changes. AutoTransition reloads the same baby
        ' after each step, so its count toward the limit of 30 carries across the chain.
        If Not mguidForBabyid.Equals(gidForBabyID) Then
            lngTransitionsTaken = 0
        End If
        Me.mguidForBabyid = gidForBabyID
        Me.ErrorsExist = False
        Me.mguidCurrentBabyState = gidCurrentBabyState
        Me.mgidCurrentTrackingStatus = gidCurrentTrackingStatus
        Me.strCurrentTransitionAction = ""
        Me.mstrMessages = String.Empty
        Dim ht As New Collections.Hashtable
        ht.Add("baby_id", mguidForBabyid)

        If mBabyXnsDataSet Is Nothing Then
            mBabyXnsDataSet = New BabyTransitionsDataSet( _
            Me.mstrConnectString, Me.mstrCurrentUser, mintConnectionTimeout)
        End If
        ' Constraint checks are turned off so that tables can be cleared and refilled one at a
        ' time without relation checks failing midway.
        mBabyXnsDataSet.EnforceConstraints = False
        Try
            Dim i As Short
            ' Every table is emptied, so no rows from the previously loaded baby remain. The loop
            ' index is a Short.
            For i = 0 To mBabyXnsDataSet.Tables.Count - 1 Step 1
                mBabyXnsDataSet.Tables(i).Clear()
            Next
            ' When template loading is off, the two excluded tables stay empty after the clear
            ' above. RecActionTemplatesDataSet then returns an empty copy.
            If mblnLoadRATs Then
                mBabyXnsDataSet.Fill(ht)
            Else
                mBabyXnsDataSet.FillExcludeTables(ht, "Recommended_Action_Template", "HasRisk")
            End If
            ' A Guid.Empty tracking status from the caller means it is unknown, so it is read from
            ' the baby row instead.
            If mgidCurrentTrackingStatus.Equals(System.Guid.Empty) Then
                DetermineTrackingStatus()
            End If
            'Check if baby is deceased
            If Me.cnnHT4.State = ConnectionState.Closed Then Me.cnnHT4.Open()
            With cmdDemiseBaby
                .Parameters("@isDeceased").Value = System.DBNull.Value
                .Parameters("@baby_id").Value = mguidForBabyid
                .ExecuteNonQuery()
                ' A DBNull output means the procedure did not recognise the baby. Here the message
                ' replaces earlier text rather than adding to it, and ErrorsExist is not set.
                If .Parameters("@isDeceased").Value.Equals(System.DBNull.Value) Then
                    Me.mstrMessages = String.Concat("Invalid baby ID:", mguidForBabyid.ToString)
                    Return False
                Else
                    ' Only the value "Y" marks the baby as deceased. Any other output value counts
                    ' as alive.
                    If .Parameters("@isDeceased").Value = "Y" Then
                        m_blnDeceased = True
                    Else
                        m_blnDeceased = False
                    End If
                End If
            End With
            Me.cnnHT4.Close()
            Return True
        Catch x As Exception
            ' Any failure while clearing, filling or checking is added to the message and reported
            ' as False.
            Me.mstrMessages = Me.mstrMessages & x.Message
            Me.ErrorsExist = True
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Stores the connection settings and builds every prepared command on cnnHT4. It creates the
    ''' working dataset and loads the classification metadata. It ends with template loading on and
    ''' no errors.
    ''' </summary>
    Public Sub New(ByVal strConnectString As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        mstrConnectString = strConnectString
        Me.mintConnectionTimeout = db_timeout
        Me.mstrCurrentUser = current_user_name
        cnnHT4 = New System.Data.SqlClient.SqlConnection
        cmdGetNextGuid = New System.Data.SqlClient.SqlCommand
        cmdUpdateBabyState = New System.Data.SqlClient.SqlCommand
        cmdLogUserView = New System.Data.SqlClient.SqlCommand
        cmdUpdateBabyTrackingStatus = New System.Data.SqlClient.SqlCommand
        cmdBrokenApptCheck = New System.Data.SqlClient.SqlCommand

        mBabyXnsDataSet = New BabyTransitionsDataSet(strConnectString, current_user_name, db_timeout)

        ' Its command text is replaced by each stage's procedure name in ClassifyWithProcedure, so
        ' only the three parameters declared here carry over between runs.
        cmdClassification = New System.Data.SqlClient.SqlCommand("procC", cnnHT4)
        cmdClassification.CommandType = CommandType.StoredProcedure

        With cmdClassification
            .Parameters.Add("@baby_id", System.Data.SqlDbType.UniqueIdentifier)
            .Parameters.Add("@classification", System.Data.SqlDbType.UniqueIdentifier).Direction = ParameterDirection.Output
            .Parameters.Add("@date", SqlDbType.DateTime).Direction = ParameterDirection.Output
        End With


        cnnHT4.ConnectionString = strConnectString
        cmdGetNextGuid.CommandText = "dbo.[procGetNextGuid]"
        cmdGetNextGuid.CommandType = System.Data.CommandType.StoredProcedure
        cmdGetNextGuid.Connection = cnnHT4
        ' The return value and the @NextID output are read by callers straight after
        ' ExecuteNonQuery on an open cnnHT4.
        cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))

        cmdUpdateBabyState.CommandText = "[procBabyStateModify]"
        cmdUpdateBabyState.CommandType = System.Data.CommandType.StoredProcedure
        cmdUpdateBabyState.Connection = cnnHT4
        ' Callers set these parameter values explicitly in UpdateBabyState. The source column
        ' names take no part in that.
        cmdUpdateBabyState.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16, "baby_id"))
        cmdUpdateBabyState.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_State_code", SqlDbType.UniqueIdentifier, 16, "from_State_code"))
        cmdUpdateBabyState.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_State_code", SqlDbType.UniqueIdentifier, 16, "to_State_code"))

        cmdUpdateBabyTrackingStatus.CommandText = "[procBabyTrackingStatusModify]"
        cmdUpdateBabyTrackingStatus.CommandType = System.Data.CommandType.StoredProcedure
        cmdUpdateBabyTrackingStatus.Connection = cnnHT4
        cmdUpdateBabyTrackingStatus.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16, "baby_id"))
        ' The to-status parameter is filled explicitly in UpdateBabyTrackingStatus, whatever its
        ' source column name.
        cmdUpdateBabyTrackingStatus.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_tstatus", SqlDbType.UniqueIdentifier, 16, "to_State_code"))

        cmdBrokenApptCheck.CommandText = "[procBrokenApptCheck]"
        cmdBrokenApptCheck.CommandType = System.Data.CommandType.StoredProcedure
        cmdBrokenApptCheck.Connection = cnnHT4
        cmdBrokenApptCheck.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", SqlDbType.UniqueIdentifier, 16))
        cmdBrokenApptCheck.Parameters.Add(New System.Data.SqlClient.SqlParameter("@broken_appt_days", SqlDbType.Int, 4))
        ' Declared InputOutput so that the caller's count goes in and the procedure's count comes
        ' back through the same parameter in AppointmentCheck.
        cmdBrokenApptCheck.Parameters.Add(New System.Data.SqlClient.SqlParameter("@appointments_today", SqlDbType.Int, 4)).Direction = ParameterDirection.InputOutput

        cmdDemiseBaby = New System.Data.SqlClient.SqlCommand("[procIsBabyDeceased]", cnnHT4)
        With cmdDemiseBaby
            .CommandType = CommandType.StoredProcedure
            .Parameters.Add(New SqlClient.SqlParameter("@baby_id", SqlDbType.UniqueIdentifier, 16))
            ' A one-character output. SetCurrentBaby clears it to DBNull before each run and
            ' treats an output that stays DBNull as an unknown baby.
            .Parameters.Add(New SqlClient.SqlParameter("@isDeceased", SqlDbType.Char, 1, ParameterDirection.Output, _
                                                       False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        End With

        cmdLogUserView.CommandText = "[procLogUserView]"
        cmdLogUserView.Connection = cnnHT4
        cmdLogUserView.CommandType = CommandType.StoredProcedure
        cmdLogUserView.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16))
        cmdLogUserView.Parameters.Add(New System.Data.SqlClient.SqlParameter("@record_area", SqlDbType.VarChar, 100))
        cmdLogUserView.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_user_id", SqlDbType.NVarChar, 30))

        Me.mblnLoadRATs = True

        ' Metadata is loaded here, after the connect string is stored.
        ' GetClassificationMetaDataSet throws IllegalParameterException for an empty connect
        ' string, so construction fails in that case.
        Me.m_ClassificationMetaData = Me.GetClassificationMetaDataSet()
        Me.ErrorsExist = False
        Me.mstrMessages = String.Empty
    End Sub

    ''' <summary>
    ''' Sets only the connect string, the template flag and the classification metadata. It creates
    ''' neither the shared connection nor the prepared commands.
    ''' </summary>
    Private Sub NewAlt(ByVal cnnStr As String)
        mstrConnectString = cnnStr

        Me.mblnLoadRATs = True

        Me.m_ClassificationMetaData = Me.GetClassificationMetaDataSet()
        Me.ErrorsExist = False
        Me.mstrMessages = String.Empty

    End Sub
    Public ReadOnly Property CurrentTransitionAction() As String
        Get
            Return Me.strCurrentTransitionAction
        End Get
    End Property

    ''' <summary>
    ''' Selects babies known to the given facility that also match the caller's SQL criteria. It
    ''' loads each baby and runs AutoTransition on it. An AutoTransition failure always ends the run
    ''' with False. A baby that fails to load ends the run only when blnStopOnError is set, and is
    ''' otherwise skipped.
    ''' </summary>
    Public Function TakeAutosForMultiBaby(ByVal strSQLBabyWhereCriteria As String, ByVal blnStopOnError As Boolean, ByVal gidCurrentfacility As Guid) As Boolean
        Dim cmdMBNextGuid As New System.Data.SqlClient.SqlCommand
        Dim cnnMBNextGuid As New System.Data.SqlClient.SqlConnection(mstrConnectString)
        Dim dr As System.Data.SqlClient.SqlDataReader
        Me.mguidForBabyid = Nothing
        Me.mguidCurrentBabyState = Nothing
        Me.mgidCurrentTrackingStatus = Nothing
        cnnMBNextGuid.Open()
        cmdMBNextGuid.Connection = cnnMBNextGuid
        ' The caller's criteria are appended after an "and", so they must form a complete,
        ' non-empty SQL condition over the baby and Party_known_to_facility columns. The reader
        ' keeps this separate connection open while SetCurrentBaby and the transitions use cnnHT4.
        cmdMBNextGuid.CommandText = _
           "select id,baby_state,tracking_status,responsible_facility from baby with (NOLOCK) inner join Party_known_to_facility with (NOLOCK) " & _
                "on baby.id = party_id" & _
           " where Party_known_to_facility.facility_id = '" & gidCurrentfacility.ToString & "' and " & _
               strSQLBabyWhereCriteria
        Try
            dr = cmdMBNextGuid.ExecuteReader
            If Not dr Is Nothing Then
                While dr.Read()
                    ' Clearing before each baby keeps every baby's chain of auto transitions
                    ' counted from zero.
                    ClearTakenTransitions()
                    Me.mguidForBabyid = CType(dr("id"), Guid)
                    Me.mguidCurrentBabyState = CType(dr("baby_state"), Guid)
                    ' A DBNull tracking_status or baby_state cannot be cast to Guid. That
                    ' exception is caught below and ends the whole run.
                    Me.mgidCurrentTrackingStatus = CType(dr("tracking_status"), Guid)
                    If SetCurrentBaby(mguidForBabyid, mguidCurrentBabyState, mgidCurrentTrackingStatus) Then
                        If Not AutoTransition() Then
                            mstrMessages = mstrMessages & "baby= " & Me.mguidForBabyid.ToString
                            Me.ErrorsExist = True
                            cnnMBNextGuid.Close()
                            Return False
                        Else
                            RaiseEvent BabyProcessed(Me.mguidForBabyid.ToString)
                        End If
                    Else
                        If blnStopOnError Then
                            mstrMessages = mstrMessages & "baby= " & Me.mguidForBabyid.ToString
                            Me.ErrorsExist = True
                            cnnMBNextGuid.Close()
                            Return False
                        End If
                    End If
                End While
            End If
            cnnMBNextGuid.Close()
            Return True

        Catch x As Exception
            ' The message names the baby that was being processed when the exception occurred.
            mstrMessages = mstrMessages & "baby= " & Me.mguidForBabyid.ToString & ", , " & x.Message
            Me.ErrorsExist = True
            cnnMBNextGuid.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes sure the given transition row exists in Possible_Transitions before delegating to the
    ''' Guid overload. It looks the row up by its code and adds a copy when absent, so that the Guid
    ''' overload can read its state codes.
    ''' </summary>
    Public Function TakeManualTransition(ByVal drTransitionCodeDataRow As System.Data.DataRow, _
                                        ByVal strReason As String, _
                                        ByVal bTakeAutosAfter As Boolean, _
                                        ByVal strOptionalExplicitToStateGuid As String, _
                                        ByVal strOptionalExplicitToStateName As String, _
                                        ByVal strOptionalToTrackingStatus As String, _
                                        ByVal dteOptionalDateOccured As DateTime _
                                    ) As System.Data.DataSet

        If mBabyXnsDataSet Is Nothing Then
            mBabyXnsDataSet = New BabyTransitionsDataSet(mstrConnectString, mstrCurrentUser, mintConnectionTimeout)

        End If
        Dim tblPossTransFromData As System.Data.DataRow
        Try
            tblPossTransFromData = Me.mBabyXnsDataSet.Possible_Transitions.Rows.Find(drTransitionCodeDataRow("code"))
            If tblPossTransFromData Is Nothing AndAlso Not drTransitionCodeDataRow Is Nothing Then
                Dim drTransitionCodeDataRown As Data.DataRow = Me.mBabyXnsDataSet.Possible_Transitions.NewPossible_TransitionsRow
                CopyDataRow(drTransitionCodeDataRow, drTransitionCodeDataRown, -1)
                Me.mBabyXnsDataSet.Possible_Transitions.Rows.Add(drTransitionCodeDataRown)
            End If
        Catch x As Exception
            Me.mstrMessages = "An Error occured.  Please reselect this record and try again. Details:" & x.Message
            ' On failure it returns a new empty DataSet named "Error", not mdsXnsTaken. The
            ' message replaces any earlier text.
            Return New DataSet("Error")
        End Try

        Return TakeManualTransition(drTransitionCodeDataRow("code"), strReason, bTakeAutosAfter, strOptionalExplicitToStateGuid, strOptionalExplicitToStateName, strOptionalToTrackingStatus, dteOptionalDateOccured)


    End Function

    ''' <summary>
    ''' Takes one transition for the current baby. It gets a new id, saves a State_History row,
    ''' changes the state, records the code taken and applies any tracking status change. Then it
    ''' reloads the baby, runs the transition's action and, on request, follows with auto
    ''' transitions. It returns mdsXnsTaken.
    ''' </summary>
    Public Function TakeManualTransition(ByVal gidTransitionCode As System.Guid, _
                                            ByVal strReason As String, _
                                            ByVal bTakeAutosAfter As Boolean, _
                                            ByVal strOptionalExplicitToStateGuid As String, _
                                            ByVal strOptionalExplicitToStateName As String, _
                                            ByVal strOptionalToTrackingStatus As String, _
                                            ByVal dteOptionalDateOccured As DateTime) As System.Data.DataSet

        Me.ClearTakenTransitions()
        Dim gidNextGuid As Guid = Nothing
        Dim tblPossTransFromData, tblXnsTakenRow As System.Data.DataRow
        Dim guidNewTrackingStatus As Guid
        Dim htPostVals As New Collections.Hashtable

        Me.strCurrentTransitionAction = ""
        Dim strCurrentTransAction As String = ""

        If cnnHT4 Is Nothing Then cnnHT4 = New SqlClient.SqlConnection(mstrConnectString)
        If cnnHT4.State = ConnectionState.Closed Then cnnHT4.Open()
        ' The new history id is fetched on the shared connection, which is opened if needed and
        ' closed again.
        cmdGetNextGuid.ExecuteNonQuery()
        cnnHT4.Close()
        gidNextGuid = CType(cmdGetNextGuid.Parameters("@NextID").Value, Guid)


        htPostVals.Add("id", gidNextGuid)
        htPostVals.Add("baby_id", Me.mguidForBabyid)
        htPostVals.Add("transition_code", gidTransitionCode)
        If Not strReason = "" Then htPostVals.Add("reason", strReason)
        ' 1 Jan 1900 is the value meaning no date was given. In that case entered_datetime is not
        ' sent.
        If Not dteOptionalDateOccured.Equals(New DateTime(1900, 1, 1)) Then htPostVals.Add("entered_datetime", dteOptionalDateOccured)
        tblPossTransFromData = Me.mBabyXnsDataSet.Possible_Transitions.Rows.Find(gidTransitionCode)
        ' The transition is accepted either when its code is in Possible_Transitions or when both
        ' the explicit state Guid and the explicit name are non-empty. Otherwise nothing is saved
        ' and the just-cleared, empty mdsXnsTaken is returned.
        If tblPossTransFromData Is Nothing AndAlso (strOptionalExplicitToStateGuid Is Nothing OrElse strOptionalExplicitToStateName Is Nothing OrElse _
                strOptionalExplicitToStateGuid = "" OrElse strOptionalExplicitToStateName = "") Then
            Me.mstrMessages = Me.mstrMessages & "Invalid transition code passed for this baby: " & gidTransitionCode.ToString
            Me.ErrorsExist = True
            Return Me.mdsXnsTaken
        End If
        ' The history row is saved before the baby's state changes. If the save fails, the state
        ' is left as it was.
        Me.mBabyXnsDataSet.AddRow("State_History", htPostVals)
        If Not SaveStateHistoryRecord() Then Return Me.mdsXnsTaken

        tblPossTransFromData = Me.mBabyXnsDataSet.Possible_Transitions.Rows.Find(gidTransitionCode)
        Dim strToStateCode As String = String.Empty
        Dim strFrStateCode As String = String.Empty
        Dim newState As String = gidTransitionCode.ToString()

        ' Tracking status sources are tried in order: the transition's change_tstatus_to, then the
        ' caller's string, then Guid.Empty. Guid.Empty means no change. For example, a transition
        ' without change_tstatus_to and an empty caller string give Empty, so the update further
        ' on is skipped. A malformed caller string throws FormatException here.
        If Not tblPossTransFromData Is Nothing AndAlso Not tblPossTransFromData.IsNull("change_tstatus_to") Then
            guidNewTrackingStatus = CType(tblPossTransFromData("change_tstatus_to"), Guid)
        ElseIf Not strOptionalToTrackingStatus = "" Then
            guidNewTrackingStatus = New Guid(strOptionalToTrackingStatus)
        Else
            guidNewTrackingStatus = New Guid()
        End If

        If Not tblPossTransFromData Is Nothing Then
            Try
                ' UpdateBabyState rethrows after recording its message. At that point no taken row
                ' has been added, so the returned set is empty.
                UpdateBabyState(CType(tblPossTransFromData("to_State_code"), Guid), CType(tblPossTransFromData("from_State_code"), Guid))
            Catch x As Exception
                Return Me.mdsXnsTaken
            End Try
            If Not tblPossTransFromData.IsNull("transition_action") Then
                Me.strCurrentTransitionAction = CStr(tblPossTransFromData("transition_action"))
                strCurrentTransAction = strCurrentTransitionAction
            End If
            If Not cnnHT4.State = ConnectionState.Closed Then cnnHT4.Close()

            Me.mguidCurrentBabyState = New Guid
            Me.mguidCurrentBabyState = CType(tblPossTransFromData("to_State_code"), Guid)
            ' Concatenating with "" turns a DBNull description into an empty string.
            Me.mstrCurStateName = tblPossTransFromData("ToStateDesc") & ""
            strToStateCode = tblPossTransFromData("to_State_code").ToString()
            strFrStateCode = tblPossTransFromData("from_State_code").ToString()
        ElseIf Not strOptionalExplicitToStateGuid Is Nothing AndAlso Not strOptionalExplicitToStateName Is Nothing AndAlso _
                Not strOptionalExplicitToStateGuid = "" AndAlso Not strOptionalExplicitToStateName = "" Then
            ' Explicit path: the move is from the baby's current state to the given state. The
            ' from-code is captured below, before the current state is overwritten.
            Dim guidToState As New Guid(strOptionalExplicitToStateGuid)
            Try
                UpdateBabyState(guidToState, Me.mguidCurrentBabyState)
            Catch x As Exception
                Return Me.mdsXnsTaken
            End Try
            If Not cnnHT4.State = ConnectionState.Closed Then cnnHT4.Close()
            strFrStateCode = mguidCurrentBabyState.ToString()
            Me.mguidCurrentBabyState = New Guid
            Me.mguidCurrentBabyState = guidToState
            Me.mstrCurStateName = strOptionalExplicitToStateName
            strToStateCode = guidToState.ToString()
        Else
            Me.mstrMessages = Me.mstrMessages & "Invalid transition code passed for this baby: " & gidTransitionCode.ToString
            Me.ErrorsExist = True

        End If

        ' The transition code is recorded whether it came from Possible_Transitions or from the
        ' explicit path.
        tblXnsTakenRow = Me.mdsXnsTaken.Tables(0).NewRow

        tblXnsTakenRow("transition_code") = New Guid(newState)
        Me.mdsXnsTaken.Tables(0).Rows.Add(tblXnsTakenRow)

        ' The current tracking status is passed as the from-status. A failure there surfaces as a
        ' HiTrackException that this method does not catch.
        If Not guidNewTrackingStatus.Equals(Guid.Empty) Then Me.UpdateBabyTrackingStatus(Me.mgidCurrentTrackingStatus, guidNewTrackingStatus, dteOptionalDateOccured)

        ' Reloading brings Possible_Transitions in line with the new state before any auto
        ' transitions are checked. Because the baby is unchanged, the transition counter is kept.
        Me.SetCurrentBaby(Me.mguidForBabyid, Me.mguidCurrentBabyState, Me.mgidCurrentTrackingStatus)

        ' The local copy is used because SetCurrentBaby just reset strCurrentTransitionAction to
        ' empty.
        If Not strCurrentTransAction.Equals(String.Empty) Then
            Me.ProcessTransitionActionForCurrentBaby(strCurrentTransAction)
        End If

        ' Auto transitions follow only when requested, only when the state actually changed, and
        ' only when some qualified auto transition exists. For example, a transition whose to- and
        ' from-state are equal never triggers them.
        If bTakeAutosAfter AndAlso Not strToStateCode = strFrStateCode AndAlso Me.QualifiedAutoTransitionsCount > 0 Then
            Me.AutoTransition()
        End If

        Return Me.mdsXnsTaken
    End Function

    ''' <summary>
    ''' Returns Nothing when the baby is deceased or AutoTransition fails. Otherwise it returns
    ''' mdsXnsTaken, which is empty when no auto transition applied, since AutoTransition reports
    ''' success in that case.
    ''' </summary>
    Public Function TakeAutoTransitions() As System.Data.DataSet
        Me.ClearTakenTransitions()
        Dim blnTaken As Boolean = False
        If Not m_blnDeceased Then

            blnTaken = Me.AutoTransition()

            If blnTaken Then
                Return Me.mdsXnsTaken
            Else
                Return Nothing
            End If
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Creates the result dataset on first use and only empties its rows afterwards, so callers
    ''' holding a reference see it cleared. The counter is reset here as well.
    ''' </summary>
    Private Function ClearTakenTransitions() As Boolean
        If mdsXnsTaken Is Nothing Then
            Me.mdsXnsTaken = New System.Data.DataSet("XnsTaken")
            Me.mdsXnsTaken.Tables.Add(New System.Data.DataTable("transitions"))
            Dim guidColumn As New System.Data.DataColumn("transition_code", GetType(System.Guid), Nothing, MappingType.Element)
            guidColumn.AllowDBNull = False
            Me.mdsXnsTaken.Tables(0).Columns.Add(guidColumn)
        Else
            Me.mdsXnsTaken.Tables(0).Rows.Clear()
        End If
        Me.lngTransitionsTaken = 0
    End Function

    ''' <summary>
    ''' Takes at most one auto transition per call: the first IsAuto candidate, by precendence,
    ''' whose code appears exactly once in the qualified table. After saving it, it updates state
    ''' and tracking status, reloads the baby and runs the action. It recurses for the tracking
    ''' status checked below. It returns True when nothing applies.
    ''' </summary>
    Private Function AutoTransition() As Boolean
        Dim autoXnsRows() As System.Data.DataRow = Nothing
        Dim blnContinue, blnTaken As Boolean
        Dim rowHistNew As System.Data.DataRow

        blnTaken = False
        blnContinue = True
        strCurrentTransitionAction = ""
        Dim strCurrentTransAction As String = ""

        ' Candidates are sorted ascending by precendence, so the lowest value is tried first.
        Dim drArrAllowedAutos() As System.Data.DataRow = Me.mBabyXnsDataSet.Possible_Transitions.Select("IsAuto = 'Yes'", "precendence asc")

        Dim i As Integer
        If drArrAllowedAutos.Length < 1 Then
            'no auto transitions possible
            Return True
        End If

        i = 0
        ' blnContinue stays True until either the last candidate has been checked or a transition
        ' is taken, and the Exit Do then ends the loop.
        Do While blnContinue OrElse i < drArrAllowedAutos.Length
            Dim xnsRow As HiTrack_4.BusinessLayer.DataAccess.DsBabyTransitions.Possible_TransitionsRow
            Dim lngT As Long
            Try
                xnsRow = CType(drArrAllowedAutos(i), HiTrack_4.BusinessLayer.DataAccess.DsBabyTransitions.Possible_TransitionsRow)
                If Not autoXnsRows Is Nothing Then
                    For lngT = 0 To autoXnsRows.Length - 1
                        autoXnsRows(lngT) = Nothing
                    Next
                    autoXnsRows = Nothing
                End If
                ' An empty qualified table means no auto transition applies, so it returns True
                ' with nothing taken. The check is repeated for every candidate.
                If Me.QualifiedAutoTransitionTable().Rows.Count > 0 Then
                    ' A candidate qualifies only when its code matches exactly one qualified row.
                    ' For example, with candidate A at precedence 1 and candidate B at precedence
                    ' 2, and only B in the qualified table: A matches nothing, i moves to 1, and B
                    ' is taken.
                    autoXnsRows = Me.QualifiedAutoTransitionTable().Select("code = '" & xnsRow.code.ToString() & "'")
                Else
                    Return True
                End If

            Catch x As Exception
                ' A lookup failure returns False without adding a message.
                Return False
            End Try
            If autoXnsRows.Length = 1 Then
                Dim rowXnsTaken As System.Data.DataRow
                Dim newStateHistGuid As Guid = New Guid()

                Dim tmpInt As Integer = 0

                If cnnHT4 Is Nothing Then
                    cnnHT4 = New SqlClient.SqlConnection(mstrConnectString)
                End If
                If cnnHT4.State = ConnectionState.Closed Then
                    cnnHT4.Open()
                End If

                cmdGetNextGuid.ExecuteNonQuery()

                newStateHistGuid = CType(cmdGetNextGuid.Parameters("@NextID").Value, Guid)

                cnnHT4.Close()

                rowHistNew = Me.mBabyXnsDataSet.State_History.NewRow
                With rowHistNew
                    .Item("id") = newStateHistGuid
                    .Item("baby_id") = Me.mguidForBabyid
                    .Item("entered_datetime") = Now()
                    .Item("transition_code") = xnsRow.code
                End With

                ' The taken code is recorded before the save, so it stays listed even when the
                ' save below fails.
                rowXnsTaken = Me.mdsXnsTaken.Tables(0).NewRow
                rowXnsTaken.Item("transition_code") = xnsRow.code
                Me.mdsXnsTaken.Tables(0).Rows.Add(rowXnsTaken)
                Try
                    Me.mBabyXnsDataSet.State_History.Rows.Add(rowHistNew)
                    If Me.SaveStateHistoryRecord Then
                        ' An exception from UpdateBabyState is caught below, which ends the chain
                        ' with False.
                        Me.UpdateBabyState(xnsRow.to_state_code, xnsRow.from_state_code)

                        Me.mguidCurrentBabyState = New Guid
                        Me.mguidCurrentBabyState = xnsRow.to_state_code
                        Me.mstrCurStateName = xnsRow.ToStateDesc

                        If Not xnsRow.Istransition_actionNull Then
                            Me.strCurrentTransitionAction = xnsRow.transition_action
                            ' we only care about the last transition action for this baby
                            strCurrentTransAction = strCurrentTransitionAction
                        End If

                        ' Counts only transitions whose history row was saved. The limit below
                        ' uses this count.
                        Me.lngTransitionsTaken = Me.lngTransitionsTaken + 1

                        Dim strToCode As String = xnsRow.to_state_code.ToString()
                        Dim strFrCode As String = xnsRow.from_state_code.ToString()

                        If Not xnsRow.Ischange_tstatus_toNull Then
                            ' The 1900 date tells UpdateBabyTrackingStatus that no explicit date
                            ' is given.
                            Me.UpdateBabyTrackingStatus(Me.mgidCurrentTrackingStatus, xnsRow.change_tstatus_to, New DateTime(1900, 1, 1))
                        End If

                        ' Reloading refreshes the candidate and qualified tables for the new
                        ' state. It also clears strCurrentTransitionAction, which is why the local
                        ' copy is used next.
                        Me.SetCurrentBaby(Me.mguidForBabyid, Me.mguidCurrentBabyState, Me.mgidCurrentTrackingStatus)

                        If Not strCurrentTransAction.Equals(String.Empty) Then
                            Me.ProcessTransitionActionForCurrentBaby(strCurrentTransAction)
                        End If

                        ' when moved into investigated baby recurse into AUTO processing
                        Dim guidIB As New Guid("AD105D1A-B10F-ACE0-0000-000000000001")
                        ' The chain goes on only when the state really changed, the tracking
                        ' status now equals the fixed Guid above and qualified transitions remain.
                        ' Each level adds one to lngTransitionsTaken.
                        If Not strToCode = strFrCode AndAlso Me.mgidCurrentTrackingStatus.Equals(guidIB) AndAlso Me.QualifiedAutoTransitionsCount > 0 Then
                            ' With the count at 30 or more, the chain stops with a message and
                            ' returns False.
                            If lngTransitionsTaken < 30 Then
                                blnTaken = NextAutoTransition()
                                Return blnTaken
                            Else
                                mstrMessages = mstrMessages & "Maximum transitions exceeded"
                                Return False
                            End If
                        End If
                    Else
                        ' A failed history save is reported, but control falls through to the Exit
                        ' Do, so the method still returns True.
                        Me.mstrMessages = Me.mstrMessages & " not saved:x_code = " & xnsRow.code.ToString & vbCr
                        Me.ErrorsExist = True
                    End If

                Catch x As Exception
                    Me.mstrMessages = Me.mstrMessages & x.Message & " x_code = " & CType(drArrAllowedAutos(i), HiTrack_4.BusinessLayer.DataAccess.DsBabyTransitions.Possible_TransitionsRow).code.ToString & vbCr
                    Me.ErrorsExist = True
                    If Not Me.cnnHT4.State = ConnectionState.Closed Then cnnHT4.Close()
                    Return False
                End Try


                blnContinue = False
                Exit Do
            Else
                i = i + 1
                If i = drArrAllowedAutos.Length Then
                    blnContinue = False
                End If
            End If
        Loop
        If Not Me.cnnHT4.State = ConnectionState.Closed Then
            cnnHT4.Close()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds the procedure call text with both Guids quoted and fills a typed
    ''' Possible_TransitionsDataTable. The adapter opens and closes its own connection from the
    ''' connect string.
    ''' </summary>
    Public Function AllTransitionsFromState(ByVal state_code As Guid, ByVal protocol_id As Guid) As Data.DataTable
        Dim dt As New DataAccess.DsBabyTransitions.Possible_TransitionsDataTable
        Dim da As New SqlClient.SqlDataAdapter("procGetAlltransitionsFromState '" & state_code.ToString & "','" & protocol_id.ToString & "'", mstrConnectString)
        da.Fill(dt)

        Return dt
    End Function

    Private Function NextAutoTransition() As Boolean
        ' Each call goes one level deeper into AutoTransition. The recursion depth is bounded by
        ' the limit of 30 on lngTransitionsTaken.
        Return AutoTransition()
    End Function

    Public ReadOnly Property HistoryItemCount() As Short
        Get
            ' Counts the State_History rows loaded for the current baby, including any added but
            ' not yet saved.
            Return CType(Me.mBabyXnsDataSet.Tables("State_History").Rows.Count, Short)
        End Get
    End Property

    Public ReadOnly Property QualifiedAutoTransitionsCount() As Short
        Get
            ' Reads whichever table QualifiedAutoTransitionTable selects.
            Return CType(Me.QualifiedAutoTransitionTable().Rows.Count, Short)
        End Get
    End Property

    Public Function RecActionTemplatesDataSet() As System.Data.DataSet
        Dim dsForReturn As New System.Data.DataSet("Recommended_Action_Template")
        ' A copy is returned, so callers cannot change the internal template table. The copy is
        ' empty when templates were excluded.
        dsForReturn.Tables.Add(mBabyXnsDataSet.Recommended_Action_Template.Copy())
        Return dsForReturn
    End Function

    Public ReadOnly Property Messages() As String
        Get
            ' Messages build up across calls until SetCurrentBaby or the constructor resets them.
            Return mstrMessages
        End Get
    End Property

    ''' <summary>
    ''' Runs procBabyStateModify for the current baby. A Guid.Empty from-state is sent as DBNull.
    ''' Zero affected rows only adds a message: no exception is raised and ErrorsExist is not set,
    ''' so callers carry on. On an exception it records the message, sets the flag, closes the
    ''' connection and rethrows.
    ''' </summary>
    Public Sub UpdateBabyState(ByVal guidToState As Guid, ByVal guidFromState As Guid)

        If cnnHT4 Is Nothing Then cnnHT4 = New SqlClient.SqlConnection(mstrConnectString)
        If Not cnnHT4.State = ConnectionState.Open Then cnnHT4.Open()
        Me.cmdUpdateBabyState.Parameters("@baby_id").Value = Me.mguidForBabyid
        If Not guidFromState.Equals(Guid.Empty) Then
            Me.cmdUpdateBabyState.Parameters("@from_State_code").Value = guidFromState
        Else
            Me.cmdUpdateBabyState.Parameters("@from_State_code").Value = System.DBNull.Value
        End If
        Me.cmdUpdateBabyState.Parameters("@to_State_code").Value = guidToState
        Try
            Dim intRowsAffected As Short = Me.cmdUpdateBabyState.ExecuteNonQuery()

            If intRowsAffected < 1 Then
                Me.mstrMessages = Me.mstrMessages & "Could not take transistion!->" & guidToState.ToString & vbCr
            End If
        Catch x As Exception
            Me.mstrMessages = Me.mstrMessages & "Could not take transistion!->" & x.Message & vbCr
            Me.ErrorsExist = True
            cnnHT4.Close()
            Throw
        End Try

        cnnHT4.Close()
    End Sub

    Public Function AppointmentCheck(ByVal gidFacilityID As Guid, ByVal BrokenAppointmentDays As Short, ByRef ApptsToday As Integer) As Boolean
        Try
            ' Zero broken-appointment days together with a count of -1 means no check applies. The
            ' count is set to 0 and True is returned without calling the database.
            If BrokenAppointmentDays = 0 AndAlso ApptsToday = -1 Then
                'appoutment check not used in this protocol
                ApptsToday = 0
                Return True
            End If
            If cnnHT4 Is Nothing Then cnnHT4 = New SqlClient.SqlConnection(mstrConnectString)
            If Not cnnHT4.State = ConnectionState.Open Then
                ' The connect string is reapplied only while the connection is not open, since it
                ' cannot be changed on an open connection.
                cnnHT4.ConnectionString = mstrConnectString
                cnnHT4.Open()
            End If
            cmdBrokenApptCheck.Parameters.Item("@facility_id").Value = gidFacilityID
            cmdBrokenApptCheck.Parameters.Item("@broken_appt_days").Value = BrokenAppointmentDays
            cmdBrokenApptCheck.Parameters.Item("@appointments_today").Value = ApptsToday
            Me.cmdBrokenApptCheck.ExecuteNonQuery()
            ' The procedure's count replaces the caller's value. For example, a caller passing 0
            ' gets back whatever count the procedure wrote.
            ApptsToday = CType(cmdBrokenApptCheck.Parameters.Item("@appointments_today").Value, Integer)
            cnnHT4.Close()
        Catch x As Exception
            Me.mstrMessages = Me.mstrMessages & x.Message
            Me.ErrorsExist = True
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Records a Tracking_Status_History row with the reason "Tracking Status Change" and the
    ''' current state, then runs procBabyTrackingStatusModify. The current tracking status moves to
    ''' the new value only when that procedure affects a row. Any failure is rethrown as
    ''' HiTrackException carrying the collected messages.
    ''' </summary>
    Public Sub UpdateBabyTrackingStatus(ByVal gidFromTrackingStatus As Guid, ByVal gidToTrackingStatus As Guid, ByVal dteOptionalDateOccurred As DateTime)
        Dim gidNextGuid As New Guid

        Dim htPostVals As New Collections.Hashtable
        Me.strCurrentTransitionAction = ""
        ' The from-status becomes the current status first, so the history row's from_tstatus
        ' always matches what the caller passed.
        Me.mgidCurrentTrackingStatus = gidFromTrackingStatus


        Try
            If cnnHT4 Is Nothing Then cnnHT4 = New SqlClient.SqlConnection(mstrConnectString)
            If cnnHT4.State = ConnectionState.Closed Then cnnHT4.Open()
            cmdGetNextGuid.ExecuteNonQuery()
            cnnHT4.Close()
            gidNextGuid = CType(cmdGetNextGuid.Parameters("@NextID").Value, Guid)


            htPostVals.Add("id", gidNextGuid)
            htPostVals.Add("baby_id", Me.mguidForBabyid)
            htPostVals.Add("from_tstatus", Me.mgidCurrentTrackingStatus)
            htPostVals.Add("to_tstatus", gidToTrackingStatus)
            htPostVals.Add("reason", "Tracking Status Change")
            htPostVals.Add("during_state", Me.mguidCurrentBabyState)
            If Not dteOptionalDateOccurred.Equals(New DateTime(1900, 1, 1)) Then htPostVals.Add("entered_datetime", dteOptionalDateOccurred)

            Me.mBabyXnsDataSet.AddRow("Tracking_Status_History", htPostVals)
            If Me.SaveTrackingStatusHistoryRecord Then

                If Not cnnHT4.State = ConnectionState.Open Then cnnHT4.Open()
                Me.cmdUpdateBabyTrackingStatus.Parameters("@baby_id").Value = Me.mguidForBabyid
                Me.cmdUpdateBabyTrackingStatus.Parameters("@to_tstatus").Value = gidToTrackingStatus


                Dim intRowsAffected As Short = Me.cmdUpdateBabyTrackingStatus.ExecuteNonQuery()

                ' When no row was updated, a message is added and the current tracking status
                ' keeps the from-value.
                If intRowsAffected < 1 Then
                    Me.mstrMessages = Me.mstrMessages & "Could update tracking status!->" & gidToTrackingStatus.ToString & vbCr
                Else
                    Me.mgidCurrentTrackingStatus = gidToTrackingStatus
                End If

                cnnHT4.Close()
            Else
                ' This throw is inside the Try, so the handler below wraps it again. Callers see
                ' the outer message.
                Throw New Exceptions.HiTrackException(Me.mstrMessages)
            End If

        Catch x As Exception
            Throw New Exceptions.HiTrackException("An error occured when updating Tracking Status.\n\nDetails:" & Me.mstrMessages & "\n\n" & x.Message)
        End Try
    End Sub
    Public Function GetCurrentBabyState() As Guid
        Return Me.mguidCurrentBabyState
    End Function

    Public Function GetCurrentBabyStateName() As String
        Return Me.mstrCurStateName & ""

    End Function

    Public Function CurrentDataSetCopy() As System.Data.DataSet
        ' Copy gives callers an independent snapshot that later reloads do not change.
        Return Me.mBabyXnsDataSet.Copy
    End Function

    Public Function GetCurrentTrackingStatus() As Guid
        Return Me.mgidCurrentTrackingStatus
    End Function

    Public ReadOnly Property CurrentDataSet() As System.Data.DataSet
        Get
            ' Returns the live dataset. Changes made through it affect this instance, and the next
            ' SetCurrentBaby clears them.
            Return Me.mBabyXnsDataSet
        End Get
    End Property


    Private Function QualifiedAutoTransitionTable() As Data.DataTable
        'return the Tstatus "culled" PosTrans table 1st -- 
        'if there is none exists, return the regular Auto transitions table
        Dim tbl As Data.DataTable = Me.mBabyXnsDataSet.Tables("Possible_Transitions1")
        If Not tbl Is Nothing Then
            Return tbl
        End If

        Return Me.mBabyXnsDataSet.Tables("AutoTransitions")
    End Function

    ''' <summary>
    ''' Lists the tracking statuses that are not obsolete, ordered by list_order, into a
    ''' "Tracking_Status" table. Four fixed codes are left out. It uses the shared connection and
    ''' closes it afterwards.
    ''' </summary>
    Public Function GetTStatusDDL() As System.Data.DataSet
        Dim ds As New System.Data.DataSet
        Dim adapter As New System.Data.SqlClient.SqlDataAdapter

        Dim cmdTStatusFill As New System.Data.SqlClient.SqlCommand("select 1", Me.cnnHT4)
        adapter.SelectCommand = cmdTStatusFill

        cmdTStatusFill.CommandText = "select code, alt_code, description, date_obsoleted, visibility " & _
            " from tracking_status where code not in ('AD105D1A-B10F-ACE0-0000-000000000006','AD105D1A-B10F-ACE0-0000-000000000001','AD105D1A-B10F-ACE0-0000-000000000003','AD105D1A-B10F-ACE0-0000-000000000004') " & _
            " and date_obsoleted is null order by list_order"
        cmdTStatusFill.CommandType = CommandType.Text

        If Me.cnnHT4.State = ConnectionState.Closed Then Me.cnnHT4.Open()
        adapter.Fill(ds, "Tracking_Status")
        Me.cnnHT4.Close()
        Return ds
    End Function

    ''' <summary>
    ''' Parses an action string such as "RA,&lt;Guid&gt;". Only "RA" does anything: when the second
    ''' part is 36 characters long, a Recommended_Action is inserted with that Guid as its type.
    ''' Other action kinds are ignored and return True. Failures add a message, set ErrorsExist and
    ''' return False.
    ''' </summary>
    Private Function ProcessTransitionActionForCurrentBaby(ByVal action_string As String) As Boolean
        Dim carr() As Char = {CType(",", Char)}
        Dim arrActionParts() As String
        Dim cmdInsertRecAction As SqlClient.SqlCommand
        Dim DateSub As String
        Dim newRecActGuid As Guid
        Dim recActStatus As String

        arrActionParts = action_string.Split(carr)


        If arrActionParts.Length = 0 Then Return True
        'arrActionParts(0) = type of action
        Try


            Select Case arrActionParts(0)
                Case "RA" 'Create a Recommended Action
                    ' The 36-character test matches the hyphenated Guid form. A 36-character
                    ' string that is not a Guid throws when parsed, and the handler below catches
                    ' it.
                    If arrActionParts.Length > 1 AndAlso arrActionParts(1).Length = 36 Then
                        DateSub = "datepart(day,getdate())"
                        ' The target year is two years ahead, and a year two after a leap year is
                        ' never a leap year. On 29 February the target day is therefore 28.
                        If Now.Month = 2 And Now.Day = 29 Then
                            DateSub = "28"
                        End If
                        ' The command text given here is replaced in full below.
                        cmdInsertRecAction = New SqlClient.SqlCommand("insert into recommended_action", Me.cnnHT4)
                        If Me.cnnHT4.State = ConnectionState.Closed Then Me.cnnHT4.Open()
                        ' The new id is taken on the shared connection, which stays open for the
                        ' insert.
                        Me.cmdGetNextGuid.ExecuteNonQuery()
                        newRecActGuid = CType(cmdGetNextGuid.Parameters("@NextID").Value, Guid)
                        recActStatus = "0E00BBBB-FA1C-4398-9230-045D3CE59608"
                        cmdInsertRecAction.CommandType = CommandType.Text


                        cmdInsertRecAction.CommandText = "INSERT INTO [HiTrack_4].[dbo].[Recommended_Action]" & _
      "([id], [baby_id], [medical_person_id], [resp_person_id], [date_confirmed], " & _
      "[date_recommended], [type], [action_description], [target_dy], [target_mo], " & _
      "[target_yr], [status])" & _
      "VALUES" & _
      "('" & newRecActGuid.ToString & "'" & _
      ",'" & Me.mguidForBabyid.ToString & "'" & _
      ", null, null, null" & _
      ", getdate(), '" & New Guid(arrActionParts(1)).ToString & "','System-created Recommendation',"
                        ' The target day, month and year come from the server's clock, as today's
                        ' day and month with the year plus two. The status is a fixed Guid.
                        cmdInsertRecAction.CommandText += DateSub & ",datepart(mm,getdate()), datepart(year,getdate())+2, '" & recActStatus & "')"

                        cmdInsertRecAction.ExecuteNonQuery()
                        Me.cnnHT4.Close()

                    End If

            End Select


        Catch x As Exception
            mstrMessages = mstrMessages & "Could not create t-action:" & x.Message
            Me.ErrorsExist = True
            Return False
        End Try

        Return True

    End Function

    Public Function GetErrorCorrectionTransitions() As System.Data.DataSet
        ' The transitions that correct the current baby's state, as table ErrorCorrectionTs with
        ' TransitionCode, to_state_code, description and change_tstatus_to.
        Dim adp As New SqlClient.SqlDataAdapter("[procGetErrorCorrectionTransitions]", mstrConnectString)
        ' The adapter manages its own connection. The current baby id and state must already be
        ' set by SetCurrentBaby.
        adp.SelectCommand.CommandType = CommandType.StoredProcedure
        adp.SelectCommand.Parameters.Add("@baby_id", SqlDbType.UniqueIdentifier).Value = mguidForBabyid
        adp.SelectCommand.Parameters.Add("@from_state_code", SqlDbType.UniqueIdentifier).Value = mguidCurrentBabyState
        Dim ds As New System.Data.DataSet
        adp.Fill(ds, "ErrorCorrectionTs")
        Return ds
    End Function

    ''' <summary>
    ''' Loads every baby linked to the facility or group that matches the caller's criteria,
    ''' together with its protocol. It then reclassifies each baby in turn and can refresh its
    ''' record change date. The first exception stops the loop and returns False; babies handled
    ''' before it keep their updates.
    ''' </summary>
    Public Function UpdateClassificationsMultiBaby(ByVal strSQLBabyWhereCriteria As String, ByVal gidCurrentfacility As Guid, ByVal refresh_record_change_dates As Boolean) As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim cmdMBNextGuid As New System.Data.SqlClient.SqlCommand
        Dim cnnMBNextGuid As New System.Data.SqlClient.SqlConnection(mstrConnectString)

        Dim babyid_curr As Guid = Nothing
        Dim protocol As Guid = Nothing

        Dim dtbC As New Data.DataSet
        Dim iRowCounter As Long

        Dim UpdCmd As New Data.SqlClient.SqlCommand("[procUpdateRecordChangeDate]", cnnMBNextGuid)
        UpdCmd.CommandType = CommandType.StoredProcedure
        UpdCmd.Parameters.Add("@ID", SqlDbType.UniqueIdentifier)
        ' The merge view is fixed to Baby for every row.
        UpdCmd.Parameters.Add("@merge_view", SqlDbType.Int).Value = Merger.MergeViews.Baby

        cnnMBNextGuid.Open()
        cmdMBNextGuid.Connection = cnnMBNextGuid
        ' The criteria are appended after an "and", so they must be a complete, non-empty SQL
        ' condition over the baby and view columns.
        cmdMBNextGuid.CommandText = _
          "select id,protocol_used from baby inner join dbo.vwPartyInFacilityOrGroup " & _
               "on baby.id = dbo.vwPartyInFacilityOrGroup.party_id" & _
               " where dbo.vwPartyInFacilityOrGroup.g_or_f_id = '" & gidCurrentfacility.ToString & "' and " & _
               strSQLBabyWhereCriteria
        da.SelectCommand = cmdMBNextGuid
        Dim dataRecordProc As Long = 0

        Try
            ' All matching rows are read into memory before any update, so the loop works on a
            ' fixed list.
            da.Fill(dtbC)

            dataRecordProc = dtbC.Tables(0).Rows.Count

            For iRowCounter = 0 To dataRecordProc - 1
                ' For 3 babies, the handlers receive (1,3), (2,3) and (3,3), each one before that
                ' baby is processed.
                RaiseEvent MultiBabyProcessedCount(iRowCounter + 1, dataRecordProc)
                babyid_curr = CType(dtbC.Tables(0).Rows(CInt(iRowCounter))("id"), Guid)
                ' A DBNull protocol_used cannot be cast to Guid. It raises an exception that ends
                ' the run.
                UpdateBabyClassifications(babyid_curr, CType(dtbC.Tables(0).Rows(CInt(iRowCounter))("protocol_used"), Guid))

                If refresh_record_change_dates Then
                    ' Column 0 is the selected id. The connection opened above stays open for
                    ' these calls.
                    UpdCmd.Parameters("@ID").Value = dtbC.Tables(0).Rows(CInt(iRowCounter))(0)
                    UpdCmd.ExecuteNonQuery()
                End If

            Next
            cnnMBNextGuid.Close()
            Return True

        Catch x As Exception
            mstrMessages = mstrMessages & " classify multi, baby= " & babyid_curr.ToString & ", " & x.Message
            Me.ErrorsExist = True
            cnnMBNextGuid.Close()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the baby's existing classifications. For each metadata stage that has a procedure, it
    ''' asks that procedure for the current classification and date. It then adds a new row
    ''' replacing the stage's earlier ones, updates the date of a matching row, or deletes the
    ''' stage's rows when nothing qualifies. All changes are saved together at the end.
    ''' </summary>
    Public Function UpdateBabyClassifications(ByVal gidBabyId As Guid, ByVal gidBabyProtocol As Guid) As Boolean
        Dim bc As New ClassificationDataSet(mstrConnectString)

        bc.SetSessionVariables(Me.mstrCurrentUser, mintConnectionTimeout)

        Dim htPrimaryKey As New Collections.Hashtable

        htPrimaryKey.Add("id", gidBabyId)
        bc.Fill(htPrimaryKey)

        Dim blnAllowRepeats As Boolean
        Dim drStages() As Data.DataRow

        ' Select with no filter returns every stage row.
        drStages = Me.m_ClassificationMetaData.Tables("EHDI_Stage").Select()
        Dim drBclassif As ClassificationDataSet.Baby_ClassificationRow
        Dim dtmDate As DateTime

        If Not cnnHT4.State = ConnectionState.Open Then cnnHT4.Open()
        Dim i As Short
        Dim gidClassf As Guid
        For i = 0 To drStages.Length - 1

            blnAllowRepeats = False
            ' The date is reset for each stage. The classification needs no reset because
            ' ClassifyWithProcedure always assigns it.
            dtmDate = New Date(1900, 1, 1)
            ' Stages without classification_sql are skipped, and their existing classifications
            ' are left unchanged.
            If Not drStages(i).IsNull("classification_sql") Then
                ClassifyWithProcedure(CStr(drStages(i).Item("classification_sql")), gidBabyId, gidClassf, dtmDate)


                If Not gidClassf.Equals(System.Guid.Empty) Then
                    If GetExistingClassf(bc, gidClassf).Length = 0 Then
                        'the stage's answer changed: the new one replaces the stage's earlier ones
                        Me.DeleteClassificationsForStage(bc, CType(drStages(i).Item("code"), Guid), gidBabyProtocol)
                        drBclassif = bc.Baby_Classification.NewBaby_ClassificationRow
                        drBclassif.baby_id = gidBabyId
                        drBclassif.classf_code = gidClassf

                        If Not dtmDate.Equals(New Date(1900, 1, 1)) Then
                            drBclassif.outcome_date = dtmDate
                        End If
                        bc.Baby_Classification.Rows.Add(drBclassif)

                    Else
                        'Classification already exists
                        'Only update the date if special condition warrants it 
                        If Not dtmDate.Equals(New Date(1900, 1, 1)) Then Me.UpdateExistingClassfDate(bc, gidClassf, dtmDate)
                    End If
                Else
                    'classf guid is empty (no longer qualifies): in cases where this person had been screened for a failed stage before, 
                    'and the failure for the stage was manually corrected by user, delete the INCORRECT classfs created for this 
                    ' this person for this stage
                    Me.DeleteClassificationsForStage(bc, CType(drStages(i).Item("code"), Guid), gidBabyProtocol)
                End If
            End If
        Next

        ' The shared connection served only the stage procedures. The save below goes through the
        ' ClassificationDataSet's own connect string.
        cnnHT4.Close()

        If bc.HasChanges() Then bc.Update()


        Return True
    End Function

    Private Function GetExistingClassf(ByRef bc As ClassificationDataSet, ByVal ClassfCode As Guid) As Data.DataRow()
        ' Only current rows are searched. A row deleted earlier in the same run counts as absent,
        ' so it can be added back.
        Return bc.Baby_Classification.Select("classf_code = '" & ClassfCode.ToString() & "'", "", Data.DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Finds the classification codes that metadata links to this stage and protocol, and deletes
    ''' the baby's rows for each of them. Codes with no matching rows change nothing.
    ''' </summary>
    Private Sub DeleteClassificationsForStage(ByRef bc As ClassificationDataSet, ByVal stage_code As Guid, ByVal protocol_id As Guid)
        'use the Meta tablto get the Classfs linked to this stage, and the protocol passed in
        Dim dtmC As Data.DataTable = Me.m_ClassificationMetaData.Tables("ClassificationsByProtocol")
        Dim drarrC() As Data.DataRow = dtmC.Select("stage_code = '" & stage_code.ToString() & "' and protocol_id = '" & protocol_id.ToString() & "'")
        Dim classfCount, classfIndex As Short
        classfCount = 0
        classfIndex = 0
        classfCount = CType(drarrC.Length, Short)
        For classfIndex = 0 To classfCount - 1 Step 1
            DeleteExistingClassf(bc, CType(drarrC(classfIndex)("classf_code"), Guid))
        Next

    End Sub

    ''' <summary>
    ''' Sets the outcome date and change_datetime on every current row with this code whose date is
    ''' null or different. A row that already holds the same value is left untouched and adds no
    ''' pending change.
    ''' </summary>
    Private Sub UpdateExistingClassfDate(ByRef bc As ClassificationDataSet, ByVal ClassfCode As Guid, ByVal OutComeDate As Date)
        'when a screen carries a date, update/change the classf date(if not same as before)
        Dim ra() As ClassificationDataSet.Baby_ClassificationRow = _
            CType(bc.Baby_Classification.Select("classf_code = '" & ClassfCode.ToString() & "'", "", Data.DataViewRowState.CurrentRows), ClassificationDataSet.Baby_ClassificationRow())
        Dim rowIndex, lastRowIndex As Short
        rowIndex = 0
        lastRowIndex = CType(ra.Length - 1, Short)

        For rowIndex = 0 To lastRowIndex Step 1
            If ra(rowIndex).Isoutcome_dateNull OrElse _
            (Not ra(rowIndex).Isoutcome_dateNull AndAlso ra(rowIndex).outcome_date.Equals(OutComeDate) = False) Then
                ra(rowIndex).outcome_date = OutComeDate
                ra(rowIndex).change_datetime = DateTime.Now
            End If
        Next
    End Sub

    Private Function DeleteExistingClassf(ByRef bc As ClassificationDataSet, ByVal ClassfCode As Guid) As Boolean
        Dim ra() As Data.DataRow = GetExistingClassf(bc, ClassfCode)
        Dim rowIndex, lastRowIndex As Short
        rowIndex = 0
        lastRowIndex = CType(ra.Length - 1, Short)

        For rowIndex = 0 To lastRowIndex Step 1
            ' A row added in this run is removed outright by Delete. A loaded row is only marked
            ' deleted and is removed from the database when bc.Update runs.
            ra(rowIndex).Delete()
        Next

        Return True
    End Function
    ''' <summary>
    ''' Runs the stage's procedure on cnnHT4, which the caller must have opened. Both outputs are
    ''' cleared to DBNull first so that a previous stage's values cannot carry over. DBNull comes
    ''' back as Guid.Empty and as 1 Jan 1900, the values meaning none.
    ''' </summary>
    Private Sub ClassifyWithProcedure(ByVal classification_sql As String, ByVal baby_id As Guid, ByRef classification As Guid, ByRef c_date As Date)
        With Me.cmdClassification
            .CommandText = classification_sql
            .Parameters("@baby_id").Value = baby_id
            .Parameters("@classification").Value = System.DBNull.Value
            .Parameters("@date").Value = System.DBNull.Value
            .ExecuteNonQuery()
            If .Parameters("@classification").Value Is System.DBNull.Value Then
                classification = System.Guid.Empty
            Else
                classification = CType(.Parameters("@classification").Value, Guid)
            End If

            If .Parameters("@date").Value Is System.DBNull.Value Then
                c_date = New Date(1900, 1, 1)
            Else
                c_date = CType(.Parameters("@date").Value, Date)
            End If

        End With
    End Sub

    Private Function GetClassificationMetaDataSet() As System.Data.DataSet
        'convience function to retrieve the Classf metadata through a temp object

        If mstrConnectString.Equals(String.Empty) Then
            Throw New Exceptions.IllegalParameterException("connect string not initialized")
        End If
        ' A temporary ClassificationDataSet is used only to read the metadata.
        Dim tempObj As New ClassificationDataSet(mstrConnectString)
        Return tempObj.GetClassificationMetaDataSet()
    End Function

    ''' <summary>
    ''' Hands the work to the dataset's PostProcessBaby, creating the dataset first if needed. The
    ''' ByRef state and tracking status are passed on as received.
    ''' </summary>
    Public Sub PostProcessBaby(ByVal gidBabyId As Guid, _
                              ByRef gidProtocolState As Guid, _
                              ByRef gidTrackingStatus As Guid, _
                              ByVal blnOnlyProtocolState As Boolean, _
                              ByVal blnProcessAutoRisks As Boolean, _
                              ByVal blnCentralizedDatabase As Boolean)
        If mBabyXnsDataSet Is Nothing Then mBabyXnsDataSet = New BabyTransitionsDataSet(mstrConnectString, mstrCurrentUser, mintConnectionTimeout)
        mBabyXnsDataSet.PostProcessBaby(gidBabyId, gidProtocolState, gidTrackingStatus, blnOnlyProtocolState, blnProcessAutoRisks, blnCentralizedDatabase)

    End Sub


    Public Function ChangeProtocolUsedForBabiesAtFacility(ByVal gidKnownToFacilityID As Guid, ByVal gidNewProtocol As Guid, ByVal StartingDOB As Date, Optional ByVal Restart_babies As Boolean = False, Optional ByVal timeout As Integer = -1) As Boolean
        Dim cnnProtocolChange As New System.Data.SqlClient.SqlConnection(mstrConnectString)
        Dim cmdProtocolChange As New System.Data.SqlClient.SqlCommand("procChangeProtocolUsedForBabies", cnnProtocolChange)
        cmdProtocolChange.CommandType = CommandType.StoredProcedure
        ' A timeout of -1 means the default of 300 seconds. Any other value is used as given.
        If (timeout = -1) Then
            cmdProtocolChange.CommandTimeout = 300
        Else
            cmdProtocolChange.CommandTimeout = timeout
        End If
        If Restart_babies Then
            cmdProtocolChange.Parameters.AddWithValue("@restart_babies", "Y")
        Else
            cmdProtocolChange.Parameters.AddWithValue("@restart_babies", "N")
        End If

        cmdProtocolChange.Parameters.Add(New SqlClient.SqlParameter("@facility_id", gidKnownToFacilityID)).Direction = ParameterDirection.Input
        cmdProtocolChange.Parameters.Add(New SqlClient.SqlParameter("@new_protocol", gidNewProtocol)).Direction = ParameterDirection.Input
        cmdProtocolChange.Parameters.Add(New SqlClient.SqlParameter("@starting_dob", StartingDOB)).Direction = ParameterDirection.Input
        Try
            If cnnProtocolChange.State = ConnectionState.Closed Then cnnProtocolChange.Open()

            cmdProtocolChange.ExecuteScalar()
            Return True
        Catch x As Exception
            ' Any failure returns False with no message and without setting ErrorsExist. The
            ' connection is closed in Finally on both paths.
            Return False
        Finally
            cnnProtocolChange.Close()
        End Try

    End Function

    Public Function ModifyHistoryReasonNote(ByVal id As Guid, ByVal reason As String) As Boolean
        ' Only State_History rows loaded for the current baby can be found by id, and a missing
        ' row returns False.
        Dim drow As DataRow = Me.mBabyXnsDataSet.State_History.FindByid(id)
        If drow Is Nothing Then
            Return False
        End If

        ' A reason that is blank or whitespace is stored as DBNull.
        If reason.Trim.Equals(String.Empty) Then
            drow("reason") = System.DBNull.Value
        Else
            drow("reason") = reason
        End If

        ' The change is written to the database at once through the dataset's Update.
        Me.mBabyXnsDataSet.Update("State_History")
        Return True
    End Function

    Public Function ModifyHistoryEnteredDateTime(ByVal id As Guid, ByVal newDate As DateTime) As Boolean
        Dim drow As DataRow = Me.mBabyXnsDataSet.State_History.FindByid(id)
        If drow Is Nothing Then
            Return False
        End If

        drow("entered_datetime") = newDate
        Me.mBabyXnsDataSet.Update("State_History")
        Return True
    End Function


    Public Function ModifyStatusHistoryDateTime(ByVal id As Guid, ByVal newDate As DateTime) As Boolean

        Dim drow As DataRow = Nothing

        ' A linear scan returns the first row whose id matches. Only the current baby's loaded
        ' rows are searched.
        For i As Integer = 0 To Me.mBabyXnsDataSet.Tracking_Status_History.Rows.Count - 1
            If Me.mBabyXnsDataSet.Tracking_Status_History(i).id = id Then
                drow = Me.mBabyXnsDataSet.Tracking_Status_History(i)
                Exit For
            End If
        Next

        If drow Is Nothing Then
            Return False
        End If

        drow("entered_datetime") = newDate
        Me.mBabyXnsDataSet.Update("Tracking_Status_History")
        Return True
    End Function

    Public Sub LogUserView(ByVal party_id As Guid, ByVal record_area As String, ByVal view_user_id As String)
        ' The connection is closed only if this call opened it, so a caller that already had it
        ' open keeps it open.
        Dim toclose As Boolean = False
        If cnnHT4.State = ConnectionState.Closed Then
            cnnHT4.Open()
            toclose = True
        End If
        cmdLogUserView.Parameters("@party_id").Value = party_id
        cmdLogUserView.Parameters("@record_area").Value = record_area
        cmdLogUserView.Parameters("@view_user_id").Value = view_user_id
        cmdLogUserView.ExecuteNonQuery()
        If toclose = True Then
            cnnHT4.Close()
        End If

    End Sub


    Private Function TextTrackingStatus(ByVal baby_id As Guid) As String

        Dim sendCommand As System.Data.SqlClient.SqlCommand
        Dim sendParameter As System.Data.SqlClient.SqlParameter
        Dim recParamstateHist, recParamTrackingHist As System.Data.SqlClient.SqlParameter
        Dim Textreturned As String = ""
        Dim close_it As Boolean = False
        sendCommand = New SqlClient.SqlCommand("ProcBabyStatusHistoryText", Me.cnnHT4)
        sendCommand.CommandType = CommandType.StoredProcedure
        ' Both history texts come back as VarChar(1024) outputs.
        recParamstateHist = sendCommand.Parameters.Add(New SqlClient.SqlParameter("@STATEHISTORY", SqlDbType.VarChar, 1024))
        recParamstateHist.Direction = ParameterDirection.Output

        recParamTrackingHist = sendCommand.Parameters.Add(New SqlClient.SqlParameter("@TRACKINGHISTORY", SqlDbType.VarChar, 1024))
        recParamTrackingHist.Direction = ParameterDirection.Output

        sendParameter = sendCommand.Parameters.Add(New SqlClient.SqlParameter("@BABYID", baby_id))

        If Me.cnnHT4.State = ConnectionState.Closed Then
            Me.cnnHT4.Open()
            close_it = True
        End If

        sendCommand.ExecuteScalar()
        ' DBNull converts to an empty string, so a null output also becomes "N/A".
        If recParamstateHist.Value.ToString.Equals("") Then
            recParamstateHist.Value = "N/A"
        End If
        If recParamTrackingHist.Value.ToString.Equals("") Then
            recParamTrackingHist.Value = "N/A"
        End If
        Textreturned = _
            "StateHistory:" & Environment.NewLine & _
            recParamstateHist.Value.ToString & Environment.NewLine & _
            "TrackingHistory:" & Environment.NewLine & _
            recParamTrackingHist.Value.ToString

        If close_it Then Me.cnnHT4.Close()

        Return Textreturned

    End Function
    Public Function ConvertTrackingStatusToNote(ByVal babyid As Guid) As Boolean


        ' Builds a note starting with the current time and followed by the text form of the baby's
        ' state and tracking history. It stores the note through ObjProperty.PropertyInsert with a
        ' new id and saves it with saveProperty.
        Dim txtToWrite As String = Me.TextTrackingStatus(babyid)
        txtToWrite = "Tracking Options has been reset for this baby on " & Now() & _
            ". The following Notes contains the archived Tracking History" & Environment.NewLine & txtToWrite
        Dim ass As New ObjProperty(Me.cnnHT4.ConnectionString, Me.mstrCurrentUser, Me.mintConnectionTimeout, Nothing)
        ass.PropertyInsert(Guid.NewGuid, babyid, babyid, New Guid("{12121212-FA1C-4398-9230-045D3CE59602}"), "Tracking History", txtToWrite, 0, Me.mstrCurrentUser)
        ass.saveProperty()
    End Function

    Public Function DeleteTrackingHistory(ByVal babyid As Guid) As Boolean
        ' Runs procResetTrackingHistory for the baby on the shared connection, opening it only
        ' when it is closed.
        Dim cmdResetTrack As New SqlClient.SqlCommand("procResetTrackingHistory", Me.cnnHT4)
        cmdResetTrack.CommandType = CommandType.StoredProcedure
        cmdResetTrack.Parameters.Add(New SqlClient.SqlParameter("@babyid", babyid))
        If Me.cnnHT4.State = ConnectionState.Closed Then Me.cnnHT4.Open()
        cmdResetTrack.ExecuteNonQuery()
    End Function


End Class
