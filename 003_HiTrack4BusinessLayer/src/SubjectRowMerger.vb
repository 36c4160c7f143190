Imports HiTrack_4.BusinessLayer.DataAccess

Public Class SubjectRowMerger

    Private mMerger As Merger
    Private mdsReal As MergeRealDataSet
    Private mblnCaptureEvents As Boolean = False
    Private mdtChangeDate As DateTime

    ' -- constructor --
    ' parent merger object, that manages overall merge
    Public Sub New(ByRef merger_object As Merger, ByVal CaptureEvents As Boolean)
        mMerger = merger_object

        mblnCaptureEvents = CaptureEvents

        mdsReal = New MergeRealDataSet(mMerger.CandidateConnectString(False))
    End Sub

    'called when interactive flag is set to true on the given object
    Public Property IteractiveMerge() As Boolean
        Get
            Return mInteractive
        End Get
        Set(ByVal Value As Boolean)
            mInteractive = Value
        End Set

    End Property


#Region "Row handling"


    Public ReadOnly Property SubjectRowChangeDate() As DateTime
        Get
            Return mdtChangeDate
        End Get
    End Property

    ' Executes merge for one row in a view.
    ' Takes in the ID of the view in the MergeViews dataset.
    ' Takes in a datarow for a row in the view that needs to be merged.
    ' drwSubject can either have its merge_status presaved in which case any status UNDER ready for merge match will not be set
    '           Should be the case for batch merges
    ' Or merge_status can be set to a temp status (unstarted, etc..)  In which case, it will be modified/set, i.e. will return current merge status.
    ' If no match candidate is found consistent with a merge policy an insert is done in the target
    Public Function ExecuteMergeForRow(ByVal mv As dsMergeViews.Merge_ViewRow, _
                              ByVal drwSubject As DataRow, _
                              ByRef merge_outcome_rv As MergeKeyMatch, _
                              Optional ByVal parentmatch As MergeKeyMatch = Nothing, Optional ByVal blnForceNewRow As Boolean = False) As Merger.MergeRowStatus
        '=======================================
        ' Get the merge matcher object for this view.
        ' call ClearCandidates to clear the working candidate table in the matcher.
        ' Get the merge status for the view row.
        '
        Dim blnFoundMatch As Boolean
        Dim drwMatchCandidate As DataRow = Nothing
        Dim msCurrentMergeStatus As Merger.MergeRowStatus
        Dim srSearchOutcome As SearchResult

        Dim ksSubject As Common.HTKeySet
        Dim ksCandidateReal As Common.HTKeySet
        Dim lngNewKeyValue As Long

        Dim merge_outcome As MergeKeyMatch = Nothing

        ClearCurrentCandidates()

        msCurrentMergeStatus = drwSubject("merge_status")

        Select Case msCurrentMergeStatus
            Case Merger.MergeRowStatus.Matched, _
                 Merger.MergeRowStatus.NoMatchFoundAdded
                Return msCurrentMergeStatus
        End Select

        Dim matcher As MergeMatcher
        Dim fltMatchInfo As Single

        'UPDATE for UniqueIdentifier columns, not valid if null
        Dim strUpdateStr As String
        ksSubject = New Common.HTKeySet(mv.primary_keys)
        ksSubject.GetValuesFromRow(drwSubject)
        strUpdateStr = mMerger.GetUpdateStrForMergeStatus(mv, -1, ksSubject)

        '--------------------------------------------------
        'Translate foreign keys codes in source to foreign keys in target -------------------------------
        '--------------------------------------------------
        Dim msTranslationOutcome As Merger.MergeRowStatus = mMerger.TranslateCodeValuesForRow(drwSubject, mv.ID, False, False)
        Select Case msTranslationOutcome
            Case Merger.MergeRowStatus.MergerErrorOccurred, _
                 Merger.MergeRowStatus.UnknownCodes
                If msCurrentMergeStatus <> Merger.MergeRowStatus.WaitingForManualResolution Then
                    mMerger.UpdateMergeStatus(mv, msTranslationOutcome, ksSubject, strUpdateStr)
                End If
                Return msTranslationOutcome

        End Select
        '--------------------------------------------------
        'Translate foreign keys codes in source to foreign keys in target END -------------------------------
        '--------------------------------------------------

        'clears all status past
        If msCurrentMergeStatus = Merger.MergeRowStatus.UnknownCodes Then
            msCurrentMergeStatus = Merger.MergeRowStatus.Imported
        End If

        'gets KS values from now translated subject row
        ksSubject.GetValuesFromRow(drwSubject)

        'MOD to handle blank key
        'THIS WHOLE thing needs to be done better.  needs aspecial object for identity merges
        If mv.ID = Merger.MergeViews.Baby Then
            If BabyDataRowCheck(drwSubject) = Merger.MergeRowStatus.WaitingForManualResolution Then
                If msCurrentMergeStatus <> Merger.MergeRowStatus.WaitingForManualResolution Then
                    mMerger.UpdateMergeStatus(mv, Merger.MergeRowStatus.WaitingForManualResolution, ksSubject, strUpdateStr)
                End If
                Return Merger.MergeRowStatus.WaitingForManualResolution
            End If
        End If

        If ksSubject.KeyCount > 2 Then
            UpdateManyToManyFKs(mv.ID, ksSubject, parentmatch)
            ksSubject.SetDataRowValues(drwSubject)
        End If

        ' Now, we have a row to work with

        ' Make sure we have the matching key set
        ksCandidateReal = New Common.HTKeySet

        srSearchOutcome = SearchResult.NoMatchesFound

        ' Here we find the candidate row to copy data into 

        If msCurrentMergeStatus <> Merger.MergeRowStatus.WaitingForDependants Then
            matcher = New MergeMatcher(mMerger.Matchers(mv.view_name))
            ' Specify which matcher implementation we want to use
            matcher.HighConfidenceThreshold = mv.high_conf_threshold

            lngNewKeyValue = 0

            Try

                fltMatchInfo = 0.0
                If Not blnForceNewRow Then
                    srSearchOutcome = SearchForRowMatches(mv, drwSubject, matcher, _
                                                                  drwMatchCandidate, fltMatchInfo, parentmatch)
                Else
                    'to make the row update all the time
                    srSearchOutcome = SearchResult.NoMatchesFound
                End If

                Select Case srSearchOutcome
                    Case SearchResult.ErrorWhileSearching
                        Return Merger.MergeRowStatus.MergerErrorOccurred

                    Case SearchResult.HighConfMatchFound
                        ' move data to candidate
                        ksCandidateReal.AddEmptyKeys(mv.primary_keys)
                        ksCandidateReal.GetValuesFromRow(drwMatchCandidate)

                        'assume any merge into the baby table can be used to repopulate the ID number
                        If mv.ID = Merger.MergeViews.Baby Then
                            drwSubject.Item("IDNumber") = DBNull.Value
                        End If

                        msCurrentMergeStatus = mMerger.ExecuteViewCommand(lngNewKeyValue, "U", mv, drwSubject, drwMatchCandidate, parentmatch, Nothing)

                        If msCurrentMergeStatus = Merger.MergeRowStatus.Matched Then
                            mMerger.IncrementCounts(mv.ID, True)
                            ' Add to history
                            ' include match id
                            mMerger.CreateMatchHistoryEntry(mv, ksSubject, ksCandidateReal, False, fltMatchInfo)
                            merge_outcome = New MergeKeyMatch(parentmatch, ksSubject, ksCandidateReal, CShort(mv.ID))

                            'Updates FK changes to mm relationship tables
                            mMerger.CascadeForeignKeyChangesInMergeData(mv, merge_outcome)
                            blnFoundMatch = True
                            'DEV NOTE:
                            ' When we are doing an update - all key references in other tables need to be changed to the new key.
                            ' it may be necessary to specify this, for rows where we moved data into the candidate

                        End If

                    Case SearchResult.MultipleLowConfCandidatesFound
                        msCurrentMergeStatus = Merger.MergeRowStatus.WaitingForManualResolution


                        ' Save list of candidates
                        mMerger.SaveCurrentCandidates(mdsAutoMergeCurrentCandidates.Tables(0), ksSubject, mv.ID)
                        ClearCurrentCandidates()
                        If mInteractive Then
                            Throw New Exceptions.IllegalParameterException("interactive merge not implemented")
                        End If

                    Case SearchResult.NoMatchesFound

                        ' NO MATCHES FOUND
                        ' Insert the data.
                        ' the InsertNewROw command will handle populating dependant fields by getting the
                        'parent match from the parent 'drwSubject has the row in the subject table
                        msCurrentMergeStatus = mMerger.ExecuteViewCommand(lngNewKeyValue, "I", mv, drwSubject, drwSubject, parentmatch, Nothing)
                        If msCurrentMergeStatus = Merger.MergeRowStatus.NoMatchFoundAdded Then
                            blnFoundMatch = True
                            mMerger.IncrementCounts(mv.ID, False)
                            drwMatchCandidate = Common.CreateDataRowCopy(drwSubject.Table.Clone, drwSubject)
                            ' Determine the key set

                            ksCandidateReal.AddEmptyKeys(mv.primary_keys)
                            ksCandidateReal.GetValuesFromRow(drwMatchCandidate)
                            merge_outcome = New MergeKeyMatch(parentmatch, ksSubject, ksCandidateReal, CShort(mv.ID))
                        End If

                End Select
            Catch excp As Exception
                If InStr(excp.Message.ToLower, "uniqueidentifier", CompareMethod.Text) > 0 Then
                    mMerger.UpdateMergeStatus(mv, Merger.MergeRowStatus.UnknownCodes, ksSubject, strUpdateStr)
                    Return Merger.MergeRowStatus.UnknownCodes
                End If

                mMerger.LogMergeError("Cannot merge row.", CShort(mv.ID), excp.Message & " sql=" & mdsReal.MRDac.cmdSelect.CommandText)
                Return Merger.MergeRowStatus.MergerErrorOccurred
            End Try

            If mdsReal.Tables.Count > 0 Then
                mdsReal.Tables(0).Clear()
                mdsReal.Tables.Remove(mdsReal.Tables(0))
            End If
            Try
                mMerger.UpdateMergeStatus(mv, msCurrentMergeStatus, ksSubject, strUpdateStr)
            Catch excp As Exception
                mMerger.LogMergeError("Cannot update Merge Status:" & mv.view_name, CShort(mv.ID), excp.Message)
                Return Merger.MergeRowStatus.MergerErrorOccurred

            End Try
        Else
            ksCandidateReal = ksSubject.Copy
            ' Row has not changed. so use the same key set for subject and candidate.
            If mMerger.KeyPreviouslyMatched(mv.ID, ksSubject, ksCandidateReal) Then
                ' When  a the previously matched row was deleted, ksCandidateReal gets a different match.
                merge_outcome = New MergeKeyMatch(ksSubject, ksCandidateReal, CShort(mv.ID))
            Else
                merge_outcome = New MergeKeyMatch(ksSubject, ksSubject, CShort(mv.ID))
            End If
            blnFoundMatch = True
            mMerger.IncrementCounts(mv.ID, True)
        End If


        ' Now, take care of dependants.
        mMerger.CommitMatchHistory()
        ' perform dependency copy

        If blnFoundMatch Then
            If Not drwSubject.IsNull("change_datetime") Then
                mdtChangeDate = CType(drwSubject("change_datetime"), DateTime)
            Else
                mdtChangeDate = #1/1/1900#
            End If
            ' Allow execution of dependant tables.
            Dim msDependentsOutcome As Merger.MergeRowStatus = MergeDependencies(msCurrentMergeStatus, mv, merge_outcome)
            If msDependentsOutcome <> msCurrentMergeStatus Then
                msCurrentMergeStatus = msDependentsOutcome
                mMerger.UpdateMergeStatus(mv, msCurrentMergeStatus, ksSubject, strUpdateStr)
            End If
        End If

        If merge_outcome Is Nothing Then
            merge_outcome = New MergeKeyMatch(ksSubject, ksSubject, CShort(mv.ID))
        End If
        merge_outcome_rv = merge_outcome.Copy
        Return msCurrentMergeStatus
    End Function

    Private Sub UpdateManyToManyFKs(ByVal view_id As Short, ByRef mm As Common.HTKeySet, ByRef parentmatch As MergeKeyMatch)
        Dim inti As Short

        Dim rvs_foreign_key As dsMergeViews.Merge_View_DependencyRow() = mMerger.GetParentViews(view_id, True, True)

        Dim the_match As Object
        For inti = 0 To rvs_foreign_key.Length - 1
            the_match = parentmatch.FindParentMatchedValue(CShort(rvs_foreign_key(inti).dependant_on_view), rvs_foreign_key(inti).prim_key)
            If Not the_match.Equals(DBNull.Value) Then
                mm.ItemByKeyName((rvs_foreign_key(inti)).for_key) = the_match
            End If
        Next

    End Sub

    Private Function BabyDataRowCheck(ByRef dr As DataRow) As Merger.MergeRowStatus

        If dr.IsNull("birth_datetime") OrElse _
           Common.DOBValid(CDate(dr("birth_datetime"))) = False OrElse _
            dr("birth_datetime").Equals(#1/1/1900#) Then
            Return Merger.MergeRowStatus.WaitingForManualResolution
        ElseIf Not dr.IsNull("weight") AndAlso (dr("weight") < 200 _
                                       OrElse dr("weight") > 11340) Then
            Return Merger.MergeRowStatus.WaitingForManualResolution
        ElseIf (Not dr.IsNull("deceased")) AndAlso dr("deceased") = "Y" AndAlso _
               ((Not dr.IsNull("deceased_date_yr") AndAlso dr("deceased_date_yr") = 1900) OrElse _
               dr.IsNull("deceased_date_dy") OrElse dr.IsNull("deceased_date_mo")) Then

            Return Merger.MergeRowStatus.WaitingForManualResolution
        Else
            Return Merger.MergeRowStatus.Imported
        End If

    End Function
#End Region

#Region "Matching"


    ' Returns enum that indicates status of search.
    ' drwCandidateGroupMatch gets the highest matching candidate.
    Private Function SearchForRowMatches(ByVal mv As dsMergeViews.Merge_ViewRow, _
                                 ByVal SubjectToFind As DataRow, _
                                 ByVal matcher As MergeMatcher, _
                                 ByRef HighConfidenceMatchRow As DataRow, _
                                 ByRef match_confidence As Single, _
                                Optional ByVal parentmatch As MergeKeyMatch = Nothing) As SearchResult
        '=========================================================================
        '


        ' Check whether we find a match. We are done when we find a match
        Dim blnHighConfidenceMatchFound As Boolean = False
        Dim drwMatchFilter As dsMergeMatcher.Merge_View_FilterRow
        Dim sr As SearchResult = SearchResult.NoMatchesFound
        Dim i As Short
        Dim arKeyVals As Hashtable
        Dim lngCurrentFindRow As Long
        Dim lngRowCount As Long

        arKeyVals = New Hashtable()
        arKeyVals.Add("facility_id", mMerger.Facility)

        Dim sql As String = ""
        i = 0
        lngCurrentFindRow = 0
        Dim blnIsMatchHistory As Boolean = False

        If matcher.ViewFilters.Rows.Count > 0 Then
            While i <= matcher.ViewFilters.Rows.Count - 1 And Not blnHighConfidenceMatchFound And sr <> SearchResult.HighConfMatchFound

                drwMatchFilter = matcher.ViewFilters.Rows(i)
                ' Substitute the values from drwSubject in query
                If Not mMerger.GetViewCommandText("view_id = " & mv.ID.ToString & " and command_type = 'S'", "command_order", True, sql) Then
                    Return SearchResult.ErrorWhileSearching
                End If
                sql = mMerger.InsertValuesFromRowsIntoQueryWithParentMatch(sql & drwMatchFilter.sql_text, SubjectToFind, parentmatch)

                If Trim(sql) = "" Then
                    i += 1
                    Continue While
                End If
                ' Determine which command we need to execute.'
                If sql.IndexOf("match_history") > 0 Then
                    blnIsMatchHistory = True
                Else
                    blnIsMatchHistory = False
                End If

                ' Execute the command.
                mdsReal.MRDac.cmdSelect.CommandText = sql
                mdsReal.Fill(arKeyVals)


                If mdsReal.Tables.Count > 0 Then
                    lngRowCount = mdsReal.Tables(0).Rows.Count

                    For lngCurrentFindRow = 0 To lngRowCount - 1
                        blnHighConfidenceMatchFound = blnIsMatchHistory
                        If blnIsMatchHistory = True Then
                            HighConfidenceMatchRow = mdsReal.Tables(0).Rows(lngCurrentFindRow)
                            Return SearchResult.HighConfMatchFound
                        Else
                            If sr <> SearchResult.HighConfMatchFound Then
                                match_confidence = matcher.CalcMatchConfidence(SubjectToFind, mdsReal.Tables(0).Rows(lngCurrentFindRow))
                                If match_confidence >= mv.high_conf_threshold Then
                                    HighConfidenceMatchRow = mdsReal.Tables(0).Rows(lngCurrentFindRow)
                                    If (mv.ID = Merger.MergeViews.Baby) Then
                                        matcher.RecordRowCountForFilterMatchFound(drwMatchFilter.ID, lngRowCount)
                                    End If
                                    Return SearchResult.HighConfMatchFound
                                ElseIf match_confidence >= mv.min_threshold Then
                                    sr = SearchResult.MultipleLowConfCandidatesFound
                                    AddToCurrentCandidates(mdsReal.Tables(0), mdsReal.Tables(0).Rows(lngCurrentFindRow), match_confidence, mv.primary_keys, _
                                        matcher.CreateHumanClue(SubjectToFind, mdsReal.Tables(0).Rows(lngCurrentFindRow), CInt(match_confidence), CInt(mv.high_conf_threshold)))
                                Else
                                End If
                            End If
                        End If
                    Next

                End If

                i += 1
            End While
        Else
        End If
        ' Return 
        Return sr

    End Function

    Private Function FacilityFilterSQL(ByVal ViewID As Short, ByVal level As Merger.MergeLevel) As String

        If ViewID = Merger.MergeViews.Baby OrElse _
                ViewID = Merger.MergeViews.Person Then

            Select Case level
                Case Merger.MergeLevel.Hospital_Data_Source, Merger.MergeLevel.Hospital_Data_Source_Overwriting_Merge, _
                     Merger.MergeLevel.Clinic_Data, _
                     Merger.MergeLevel.HT3X_Upstream_Transfer_Data, _
                     Merger.MergeLevel.HT4X_Upstream_Transfer_Data
                    If ViewID = Merger.MergeViews.Baby Then
                        Return " baby.id in (select dbo.Party_known_to_facility.party_id from dbo.Party_known_to_facility where dbo.Party_known_to_facility.facility_id = '" & _
                             mMerger.Facility.ToString & "')"


                    Else
                        Return " person.id in (select dbo.Party_known_to_facility.party_id from dbo.Party_known_to_facility where dbo.Party_known_to_facility.facility_id = '" & _
                         mMerger.Facility.ToString & "')"

                    End If


            End Select

        End If
        Return String.Empty

    End Function
#End Region


#Region "Current candidate handling"
    Private Enum SearchResult
        NoMatchesFound = 0
        MultipleLowConfCandidatesFound = 1
        HighConfMatchFound = 2
        ErrorWhileSearching = 99
    End Enum


    Private mInteractive As Boolean = False


    Private Function CreateCurrentCandidatesDataSet() As DataSet
        Dim dcConfidence As DataColumn
        Dim dcHumanClue As DataColumn
        Dim dcCID1 As DataColumn
        Dim dcCID2 As DataColumn
        Dim dcCID3 As DataColumn
        Dim dt As DataTable
        Dim ds As DataSet
        ds = New DataSet("CC")
        dt = New DataTable("CurrentCandidates")

        dcCID1 = New DataColumn("CID1", GetType(String), Nothing, MappingType.Element)

        dcCID2 = New DataColumn("CID2", GetType(String), Nothing, MappingType.Element)
        dcCID3 = New DataColumn("CID3", GetType(String), Nothing, MappingType.Element)

        dcConfidence = New DataColumn("confidence", GetType(Single), Nothing, MappingType.Element)
        dcHumanClue = New DataColumn("human_clue", GetType(String), Nothing, MappingType.Element)

        dt.Columns.Add(dcCID1)
        dt.Columns.Add(dcCID2)

        dt.Columns.Add(dcCID3)
        dt.Columns.Add(dcConfidence)
        dt.Columns.Add(dcHumanClue)

        ds.Tables.Add(dt)
        Return ds
    End Function

    Private mdsAutoMergeCurrentCandidates As DataSet
    Private Sub ClearCurrentCandidates()
        If mdsAutoMergeCurrentCandidates IsNot Nothing Then
            If mdsAutoMergeCurrentCandidates.Tables.Count = 1 Then
                mdsAutoMergeCurrentCandidates.Tables(0).Clear()
            End If
        Else
            mdsAutoMergeCurrentCandidates = CreateCurrentCandidatesDataSet()
        End If
    End Sub

    ' This is called to add a row to the Current Candidates Dataset. 
    ' It checks first to see whether the row is already present, and avoids adding it again.
    Private Sub AddToCurrentCandidates(ByVal dt As DataTable, _
                                      ByVal dr As DataRow, _
                                      ByVal fltConf As Single, _
                                      ByVal strPrimaryKeys As String, _
                                      ByVal strHumanClue As String)
        ' Add this candidate row only if not
        ' found already in our list.
        Dim drwFoundRows() As DataRow
        Dim drwNewRow As DataRow
        drwNewRow = mdsAutoMergeCurrentCandidates.Tables("CurrentCandidates").NewRow


        Dim hksCandidatePK As New Common.HTKeySet(strPrimaryKeys)
        hksCandidatePK.GetValuesFromRow(dr)
        hksCandidatePK.KeyNameItem(0) = "CID1"
        hksCandidatePK.KeyNameItem(1) = "CID2"
        hksCandidatePK.KeyNameItem(2) = "CID3"
        ' See if candidate table currently has this row.
        Dim num_matches_found As Short = 0
        drwFoundRows = mdsAutoMergeCurrentCandidates.Tables("CurrentCandidates").Select(hksCandidatePK.GetQueryString(True, ""))

        If drwFoundRows.Length = 0 Then
            ' add current candidate to table
            drwNewRow.Item("CID1") = hksCandidatePK(0).ToString
            If hksCandidatePK.KeyCount > 1 Then
                drwNewRow.Item("CID2") = hksCandidatePK(1).ToString
            End If
            If hksCandidatePK.KeyCount > 2 Then
                drwNewRow.Item("CID3") = hksCandidatePK(2).ToString
            End If
            drwNewRow.Item("confidence") = fltConf
            drwNewRow.Item("human_clue") = strHumanClue
            mdsAutoMergeCurrentCandidates.Tables("CurrentCandidates").Rows.Add(drwNewRow)
        End If
    End Sub

#End Region


#Region " dependents"
    ' Tries to execute dependant views, given a parent view and key set
    Public Function MergeDependencies(ByVal msParentMergeStatus As Merger.MergeRowStatus, _
                                      ByRef for_mv As dsMergeViews.Merge_ViewRow, _
                                      ByRef parentmatch As MergeKeyMatch) As Merger.MergeRowStatus

        ' parentmatch.Subject is a keyset
        Select Case msParentMergeStatus

            Case Merger.MergeRowStatus.WaitingForManualResolution, _
                Merger.MergeRowStatus.WaitingForDependants, _
                Merger.MergeRowStatus.Matched
                ' Handle dependant views.

            Case Else
                Return msParentMergeStatus
        End Select


        Dim depends_on As dsMergeViews.Merge_View_DependencyRow()
        Dim dependant_mv As dsMergeViews.Merge_ViewRow
        Dim dependant_ksSubject As Common.HTKeySet
        Dim dependant_ksCandidateReal As Common.HTKeySet


        ' Execute all views that are dependant on this one.
        depends_on = mMerger.GetDependantViews(for_mv.ID)
        Dim msOutcomeStatus As Merger.BatchStatus
        ' Are all the dependendies empty tables.
        Dim num_noresults As Short = 0, num_merged As Short = 0
        Dim svMerger As SubjectViewMerger = Nothing

        Dim merge_outcome As MergeKeyMatch

        Dim i As Short
        Try
            With depends_on
                For i = 0 To .Length - 1
                    dependant_mv = mMerger.Merge_ViewDataRow(depends_on(i).view_id)
                    If svMerger Is Nothing Then
                        svMerger = New SubjectViewMerger(mMerger, mblnCaptureEvents)
                    End If

                    dependant_ksSubject = New Common.HTKeySet
                    dependant_ksCandidateReal = New Common.HTKeySet
                    dependant_ksSubject.AddKeySet(depends_on(i).for_key, parentmatch.Subject.ItemByKeyName(depends_on(i).prim_key))
                    dependant_ksCandidateReal.AddKeySet(depends_on(i).for_key, parentmatch.Matched.ItemByKeyName(depends_on(i).prim_key))
                    merge_outcome = New MergeKeyMatch(dependant_ksSubject, dependant_ksCandidateReal, CShort(dependant_mv.ID))

                    If Not dependant_mv Is Nothing Then
                        mMerger.SetCodeTranslationMappingsForView(dependant_mv.ID)

                        msOutcomeStatus = svMerger.ExecuteMergeForView(dependant_mv, False, parentmatch, dependant_ksSubject)

                        Select Case msOutcomeStatus
                            Case Merger.BatchStatus.NoRowsToMerge
                                num_noresults += 1
                            Case Merger.BatchStatus.MergeSuccessfulNoProblems
                                num_merged += 1
                            Case Merger.BatchStatus.MergeInProgress

                            Case Merger.BatchStatus.BadConnections, Merger.BatchStatus.UserAbortedBecauseOfError, Merger.BatchStatus.ErrorOccured
                                Throw New Exception("Could not merge view rows! dep view=" & dependant_mv.view_name)

                        End Select
                        If mdtChangeDate < svMerger.SubjectViewMostRecentChangeDate Then
                            mdtChangeDate = svMerger.SubjectViewMostRecentChangeDate
                        End If
                    End If

                Next
            End With
        Catch excp As Exception
            mMerger.LogMergeError("Could not merge dep. for " & for_mv.view_name & " Dep #:" & i.ToString, CShort(for_mv.ID), excp.Message)
            Return Merger.MergeRowStatus.MergerErrorOccurred
        End Try

        ' If some or all dependencies have no rows in target, then there is no merge necessary
        If depends_on.Length = 0 OrElse _
            (num_noresults > 0 AndAlso depends_on.Length = num_noresults) OrElse _
            (num_merged > 0 AndAlso depends_on.Length = num_merged) OrElse _
            (depends_on.Length > 0 AndAlso num_merged + num_noresults = depends_on.Length) Then
            If msParentMergeStatus = Merger.MergeRowStatus.WaitingForDependants Then
                Return Merger.MergeRowStatus.Matched
            Else
                Return msParentMergeStatus
            End If
        End If

        Return Merger.MergeRowStatus.WaitingForDependants

    End Function
#End Region

    ' If no matching allowed..
    Friend Function ManualMergeFromMatchCandidate(ByVal gidBatchId As Guid, _
                                              ByVal drwSubject As DataRow, _
                                              ByVal gidCandidateMatchID As Guid, _
                                              ByVal intMergeViewID As Int32, _
                                              ByVal intMergeLevel As Short, _
                                              ByRef strMessage As String, _
                                              ByVal UserSpecifiedOverwriteFields As Hashtable, _
                                              ByRef ksRealFound As Common.HTKeySet) As Merger.MergeRowStatus
        ' Get the data row from source.
        ' Get the candidate row
        ' Substitute values.
        ' ksRealFound is the key set that matched the value in the target DB.
        Dim drwCandidateOTB As dsMergeViews.Merge_ViewRow
        Dim drwCandidateGroupReal As DataRow
        Dim drwMatchCandidate As dsHT4Merge.Match_CandidateRow
        Dim guidTargetObject As Guid

        Dim lngNewKeyValue As Long = 0, msoutcome As Merger.MergeRowStatus

        Try
            drwCandidateOTB = mMerger.Merge_ViewDataRow(intMergeViewID)


            Dim drwFoundCandidates() As DataRow = mMerger.Match_CandidateDataSet.Match_Candidate.Select("id = '" & gidCandidateMatchID.ToString & "'")
            drwMatchCandidate = Nothing
            If drwFoundCandidates.Length > 0 Then
                drwMatchCandidate = drwFoundCandidates(0)
            End If
            If drwMatchCandidate Is Nothing Then
                strMessage = "unknown candidate id"
                Return Merger.MergeRowStatus.MergerErrorOccurred
            End If

            guidTargetObject = drwMatchCandidate.Object_ID

            Dim ksKeyValuesForSubject As New Common.HTKeySet(drwCandidateOTB.primary_keys)
            ksKeyValuesForSubject.GetValuesFromRow(drwSubject)
            Dim strUpdateStr As String
            strUpdateStr = mMerger.GetUpdateStrForMergeStatus(drwCandidateOTB, -1, ksKeyValuesForSubject)


            Select Case mMerger.TranslateCodeValuesForRow(drwSubject, drwCandidateOTB.ID, True, False)
                Case Merger.MergeRowStatus.MergerErrorOccurred, Merger.MergeRowStatus.UnknownCodes
                    Return Merger.MergeRowStatus.UnknownCodes
            End Select


            ' Focus on candidate
            ksKeyValuesForSubject.GetValuesFromRow(drwSubject)
            drwCandidateGroupReal = mMerger.Match_CandidateDataSet.Tables("Merge").Select(CreateCandidateFilter(drwMatchCandidate, ksKeyValuesForSubject))(0)

            ksRealFound = New Common.HTKeySet(drwCandidateOTB.primary_keys)
            ksRealFound.GetValuesFromRow(drwCandidateGroupReal)
            Dim strIDNumber As String = ""


            'only assumes no UI action is given to the agency over this data change event
            If drwCandidateOTB.ID = Merger.MergeViews.Baby Then
                ' ADD special processing for IDNumber in baby table.
                strIDNumber = Common.NonNullDataItemString(drwCandidateGroupReal, "IDNumber")
                ' make server priority hold for this field if a server is consulted.
                If Not UserSpecifiedOverwriteFields.Contains("IDNumber") Then
                    drwSubject("IDNumber") = DBNull.Value
                End If
            End If


            ' When a user changes a value manually, we need to make sure that the row at the very least gets 
            ' updated, even if our merge policy deems it otherwise
            If UserSpecifiedOverwriteFields.Count = 0 Then
                UserSpecifiedOverwriteFields = Nothing
            End If


            Dim KvMatchInfo As New MergeKeyMatch(ksKeyValuesForSubject, ksRealFound, CShort(drwCandidateOTB.ID))
            ' Here we tell the insertnewrow method to overwrite the fields the user selected to take from teh subject table
            'Even though the source data field value is changed - we pass in the uneditedsource key set values to
            ' record history.
            ' User can modify the time stamp of the row, in that case, the current server priority write other rows in the target with
            ' a current timestamp.
            msoutcome = mMerger.ExecuteViewCommand(lngNewKeyValue, "U", drwCandidateOTB, drwSubject, drwCandidateGroupReal, KvMatchInfo, UserSpecifiedOverwriteFields)

            ' Update the match history
            mMerger.CreateMatchHistoryEntry(drwCandidateOTB, ksKeyValuesForSubject, ksRealFound, True, -1)
            Dim MergeOutcome As New MergeKeyMatch(ksKeyValuesForSubject, ksRealFound, CShort(drwCandidateOTB.ID))
            mMerger.CascadeForeignKeyChangesInMergeData(drwCandidateOTB, MergeOutcome)


            ' Fix the problem with the identity column assignments from the TEMP used to accomodate data in the past
            If drwCandidateOTB.ID = Merger.MergeViews.Baby AndAlso UserSpecifiedOverwriteFields IsNot Nothing AndAlso _
                UserSpecifiedOverwriteFields.Contains("birthing_facility_id") AndAlso _
                Not UserSpecifiedOverwriteFields.Contains("IDNumber") Then

                ' FIX the attempt to change the id value which was used to record and maintain temporary ids for newborns at the birthing facilities
                ' this change was temporary introduced until an agreement was reached to keep fresh ids at the agency during data entry, query and 
                ' discharge from birthing facilities
                mMerger.AddCommandToSQLQueue(3, "update " & _
                    mMerger.MainDatabaseName & "..Person_Assigned_Medical_ID_for_Birth_at_Facility set IDNumber= '" & Replace(strIDNumber, "'", "''") & "' ,change_datetime=GETDATE() where (person_id = '" & _
                        Replace(KvMatchInfo.Subject.Item(0).ToString, "'", "''") & "' and facility_id = '" & Replace(drwSubject.Item("birthing_facility_id").ToString, "'", "''") & "') ")

            End If
            mMerger.UpdateMergeStatus(drwCandidateOTB, msoutcome, ksKeyValuesForSubject, strUpdateStr)

            mMerger.ExecuteSQLQueue(0)

            If msoutcome = Merger.MergeRowStatus.Matched Then
                ' Find all rows in DependantData that have pointers to the row that was merged manually.

                mMerger.MarkWaitingParentsAsReadyToBeCleanedUp(ksKeyValuesForSubject, drwCandidateOTB)

                ' get these rows and their dependencies.
                ' handle dependants of the newly merged row.
                mMerger.FillMergeDataSetDependencies(ksKeyValuesForSubject, drwCandidateOTB, "")
                Dim KvMatchInfo2 As New MergeKeyMatch(ksKeyValuesForSubject, ksRealFound, CShort(drwCandidateOTB.ID))
                Dim mrsOutcome As Merger.MergeRowStatus = MergeDependencies(msoutcome, drwCandidateOTB, KvMatchInfo2)

                ' This check may never happen.
                If mrsOutcome <> msoutcome Then
                    msoutcome = mrsOutcome
                    mMerger.UpdateMergeStatus(drwCandidateOTB, msoutcome, ksKeyValuesForSubject, Nothing)
                    mMerger.ExecuteSQLQueue(0)
                End If

                ' Do this only when match is found
                mMerger.IncrementCounts(intMergeViewID, True)
                If Not mMerger.ClearObjectCandidates(guidTargetObject, intMergeViewID, False) Then
                    ' update batch with comments.
                    strMessage = "Could not clear candidate objects"
                    Return Merger.MergeRowStatus.MergerErrorOccurred
                End If
                mMerger.ExecuteSQLQueue(0)
                Return msoutcome
            Else
                strMessage = "Candidate Row was not updated merge_status =" & msoutcome.ToString
                Return msoutcome
            End If

        Catch excp As Exception
            mMerger.LogMergeError("Cannot merge from candidate", CShort(intMergeViewID), excp.Message)
            Return Merger.MergeRowStatus.MergerErrorOccurred
        End Try
    End Function

    Private Function CreateCandidateFilter(ByRef drwCM As dsHT4Merge.Match_CandidateRow, ByRef mergerowpk As Common.HTKeySet) As String
        Dim intKeyValueNum As Short
        Dim strFilter As String = String.Empty

        For intKeyValueNum = 0 To mergerowpk.KeyCount - 1
            If intKeyValueNum < 3 Then
                If CStr(drwCM("Candidate_ID" & (intKeyValueNum + 1).ToString)).Length < 36 Then

                End If
                strFilter = strFilter & mergerowpk.KeyNameItem(intKeyValueNum) & " = '" & drwCM("Candidate_ID" & (intKeyValueNum + 1).ToString) & "'"
                If intKeyValueNum < mergerowpk.KeyCount - 1 Then
                    strFilter = strFilter & " and "
                End If
            End If

        Next
        Return strFilter
    End Function

End Class
