Option Explicit On 

Imports System.Text
Imports Common
Imports System.Data.SqlClient
Imports System.IO
Imports HiTrack_4.BusinessLayer.DataAccess
Imports Ionic.Zip
Imports System.ComponentModel

Partial Public Class Merger


#Region " Merging "


#End Region

    ''' <summary>
    ''' Applies one merged row to the candidate database by running a view's insert or update
    ''' command texts, after filling the field markers in each text from the merged row, the matched
    ''' row or the parent match's keys. ExecuteViewCommand drives the work on the shared cnnReal,
    ''' cmdReal and txReal: for views with several commands it opens a transaction with a savepoint,
    ''' runs each command, rolls back to the savepoint on a hard failure and otherwise commits.
    ''' After a commit it links person-type rows to the current facility. For facility views, an
    ''' update may first re-point the merging facility to its match, and a finished insert runs a
    ''' post-add stored procedure on its own connection that closes even on failure. The text
    ''' helpers work right to left over a query, turning each marker-plus-field-name into a SQL
    ''' literal, while errors go to the log file, the error table and the MergeError event.
    ''' </summary>
    Private Sub PostProcessFacilityAdd(ByVal gidFacilityID As Guid, ByVal gidProtocolUsed As Guid)
        Dim cmd As SqlCommand
        Dim cmp As SqlConnection
        cmp = New SqlConnection(mstrCandidateConnect)
        Try
            cmp.Open()
            cmd = New SqlCommand("ProcPostProcessFacilityAdd", cmp)
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add(New SqlParameter("@facility_id", gidFacilityID))
            cmd.Parameters.Add(New SqlParameter("@current_user_id", gidCurrentUser))
            cmd.Parameters.Add(New SqlParameter("@change_user_id", "merger_process"))
            cmd.Parameters.Add(New SqlParameter("@protocol_used", gidProtocolUsed))
            cmd.ExecuteNonQuery()
        Finally
            cmp.Close()
        End Try
    End Sub


#Region " execute Merge Command"


    ''' <summary>
    ''' Runs every insert ("I") or update ("U") command of the view for one merged row and returns
    ''' how the row fared. Rows affected add up across commands into lngRowsAffected, which starts
    ''' at zero and is zeroed again when an insert fails hard. Any other command type, "S" included,
    ''' returns RowSkipped without touching the database. drwMatched is the candidate-side row the
    ''' merged row matched; it supplies the keys for update preprocessing and for the
    ''' party_known_to_facility link. parentmatch supplies parent and grandparent keys for marker
    ''' substitution.
    ''' </summary>
    Public Function ExecuteViewCommand(ByRef lngRowsAffected As Long, ByVal strCommandType As String, ByRef drwMergeView As DataAccess.DsMergeViews.Merge_ViewRow, ByRef drwMerge As DataRow, Optional ByRef drwMatched As DataRow = Nothing, Optional ByVal parentmatch As MergeKeyMatch = Nothing, Optional ByVal UserSpecifiedOverwriteFields As Hashtable = Nothing) As MergeRowStatus
        Dim strTransName As String = String.Empty

        ' Called with this view's ID before mdrwInsertText or mdrwUpdateText is read anywhere in
        ' this method.
        PrepareCommandTexts(drwMergeView.ID)
        cmdReal.CommandText = ""
        cmdReal.CommandTimeout = intCandidateConnectionTimeout

        ' A failed connection check ends the call before any transaction or command has started,
        ' so there is nothing to roll back.
        If Not CheckConnection(cnnReal) Then
            Return MergeRowStatus.MergerErrorOccurred
        End If

        Dim strSQL As String
        Dim intCounter As Integer

        strSQL = String.Empty


        lngRowsAffected = 0

        'need to handle logging / effects on progress bar
        If (strCommandType.ToUpper() = "I" And mdrwInsertText.Length > 1) _
            Or (strCommandType.ToUpper() = "U" And mdrwUpdateText.Length > 1) Then
            ' Only two or more commands of the requested kind get a fresh transaction and
            ' savepoint. With a single command the statement runs under whatever transaction
            ' cmdReal already carries, if any, and strTransName stays empty, so a later
            ' RollBackFailOK rolls back txReal as a whole rather than to a savepoint.
            strTransName = BeginMergeTransaction(drwMerge)
        End If

        Dim strCommandTypeUpper As String = strCommandType.ToUpper()

        Select Case strCommandTypeUpper
            Case "S" 'NOT SUPPORTED
            Case "I" 'INSERT
                If mdrwInsertText.Length > 0 Then
                    For intCounter = 0 To mdrwInsertText.Length - 1
                        ' Each insert text is filled from the merged row, with parent and
                        ' grandparent markers taken from parentmatch when it holds keys.
                        strSQL = InsertValuesFromRowsIntoQueryWithParentMatch(mdrwInsertText(intCounter).command_text, drwMerge, parentmatch)
                        cmdReal.CommandText = strSQL

                        Try
                            lngRowsAffected += cmdReal.ExecuteNonQuery
                        Catch ex As Exception
                            ' A hard failure is either an unknown-code error, found by the flag
                            ' text in the lower-cased message, or a failure in a command whose
                            ' fail_ok is "N"; either one undoes the work since the savepoint. Any
                            ' other failure is ignored, and the loop goes on to the next command.
                            If InStr(ex.Message.ToLower, UnknownCodeExceptionMessageFlag) > 0 OrElse mdrwInsertText(intCounter).fail_ok = "N" Then
                                RollBackFailOK(txReal, strTransName)
                                lngRowsAffected = 0
                                CloseConnection(cnnReal)
                            End If
                            If InStr(ex.Message.ToLower, UnknownCodeExceptionMessageFlag) > 0 Then
                                If mblnLogUnknownCodes Then
                                    LogMergeError("Missing alt_code/alt_id value candidate database.", drwMergeView.ID, "Unknown Code:" & strSQL)
                                End If
                                ' Unknown codes mark the whole batch result, not just this row,
                                ' and they are logged only when mblnLogUnknownCodes is set.
                                mCurrentMergeResult = BatchStatus.UnknownCodesExist
                                Return MergeRowStatus.UnknownCodes
                            ElseIf mdrwInsertText(intCounter).fail_ok = "N" Then
                                LogMergeError("Execute View Cmd Insert.", drwMergeView.ID, ex.Message & " sql = " & strSQL)
                                Return MergeRowStatus.MergerErrorOccurred
                            End If
                        End Try
                    Next
                    Try

                        ' There is no transaction when only one insert command ran and none was
                        ' already open, so the commit is skipped in that case.
                        If Not cmdReal.Transaction Is Nothing Then
                            cmdReal.Transaction.Commit()
                        End If
                        ' Once the row is in, party, baby and system-person views also link the
                        ' matched row's id to the current facility. The NOT EXISTS guard keeps a
                        ' repeated run from adding a duplicate link, and the normal timeout is
                        ' restored right after the short 8-second one.
                        If drwMergeView.ID = MergeViews.Party OrElse drwMergeView.ID = MergeViews.Baby OrElse drwMergeView.ID = MergeViews.System_Person Then 'merge extracts to this candidate db since we have a match at the current facility.
                            cmdReal.CommandTimeout = 8
                            cmdReal.CommandText = InsertValuesFromRowsIntoQuery("insert into party_known_to_facility (party_id,facility_id) " &
                                                                                "select  @id ,'" & mstrFacilityID & "' " &
                                                                                "where not exists (select party_id from party_known_to_facility where party_id = @id  and facility_id ='" & mstrFacilityID & "') ",
                                                                                drwMatched)
                            ' A failure here only loses the facility link, so it is swallowed and
                            ' the row still counts as added.
                            Try

                                cmdReal.ExecuteNonQuery()
                            Catch ex As Exception
                                'don't log as error
                            End Try
                            cmdReal.CommandTimeout = intCandidateConnectionTimeout
                        End If
                    Catch ex As Exception
                        CloseConnection(cnnReal)
                        LogMergeError("Execute View Cmd Commit.", drwMergeView.ID, ex.Message & " sql=" & strSQL)
                        Return MergeRowStatus.MergerErrorOccurred
                    End Try
                    CloseConnection(cnnReal)
                    ' The stored procedure runs after cnnReal is closed. It has no Catch, so a
                    ' failure there propagates out of this method instead of being returned as a
                    ' status.
                    If drwMergeView.ID = MergeViews.Facility Then
                        PostProcessFacilityAdd(drwMerge("id"), mgidProtocol)
                    End If
                    Return MergeRowStatus.NoMatchFoundAdded
                Else
                    Return MergeRowStatus.RowSkipped
                End If

            Case "U"
                If mdrwUpdateText.Length > 0 Then   'see if we have something to do at all...
                    Dim pmkUpdateKeySet As New HTKeySet(drwMergeView.primary_keys)
                    ' Becomes True once a CSF command has been built. Any non-CSF command after
                    ' that skips PreProcessNonCSFUpdateSQL and is used as written apart from
                    ' marker substitution, so the order of the command texts matters.
                    Dim blnSP As Boolean = False
                    Dim strCommandText As String
                    ' An empty overwrite table is treated as none, so the Boolean passed to
                    ' PreProcessNonCSFUpdateSQL is True only when at least one field was chosen.
                    If UserSpecifiedOverwriteFields IsNot Nothing AndAlso UserSpecifiedOverwriteFields.Count = 0 Then
                        UserSpecifiedOverwriteFields = Nothing
                    End If
                    ' For facility views this must run before the commands, because it may replace
                    ' mgidMergingFacility, which GetFieldParameterStringValue uses for missing
                    ' facility_id values.
                    If drwMergeView.ID = MergeViews.Facility Then
                        CheckForCurrentFacilityMatched(drwMerge, drwMatched)
                    End If

                    For intCounter = 0 To mdrwUpdateText.Length - 1
                        strSQL = String.Empty
                        ' Commands are told apart by their first three characters, compared
                        ' case-insensitively, so every update command text must be at least three
                        ' characters long.
                        If Not mdrwUpdateText(intCounter).command_text.ToUpper.Substring(0, 3) = "CSF" Then
                            pmkUpdateKeySet.GetValuesFromRow(drwMerge)
                            strCommandText = mdrwUpdateText(intCounter).command_text
                            If blnSP = False Then
                                Dim pmkMatchKeySet As New HTKeySet(drwMergeView.primary_keys)
                                pmkMatchKeySet.GetValuesFromRow(drwMatched)
                                strSQL = PreProcessNonCSFUpdateSQL(pmkUpdateKeySet, pmkMatchKeySet, strCommandText, CShort(drwMergeView.ID), drwMerge, drwMatched, UserSpecifiedOverwriteFields IsNot Nothing)
                            Else
                                strSQL = strCommandText
                            End If
                            ' When InsertFieldValuesIntoQuery finds a null field in a text that
                            ' starts with select, the result is empty and the blank check below
                            ' skips the command.
                            strSQL = InsertValuesFromRowsIntoQueryWithParentMatch(strSQL, drwMerge, parentmatch)
                        Else
                            strSQL = CreateUpdateSQLforCSFCommandText(drwMergeView, mdrwUpdateText(intCounter).command_text, drwMerge, drwMatched, UserSpecifiedOverwriteFields)
                            blnSP = True
                        End If

                        ' Blank SQL means there is nothing to run for this command; it is neither
                        ' an error nor counted.
                        If strSQL.Trim <> "" Then
                            cmdReal.CommandText = strSQL
                            Try
                                lngRowsAffected += cmdReal.ExecuteNonQuery
                            Catch ex As Exception
                                ' Only commands marked fail_ok "N" stop the row, and failures in
                                ' other commands are ignored. Unlike the insert path, an
                                ' unknown-code error here returns UnknownCodes without logging and
                                ' without changing mCurrentMergeResult.
                                If mdrwUpdateText(intCounter).fail_ok = "N" Then
                                    RollBackFailOK(txReal, strTransName)
                                    CloseConnection(cnnReal)
                                    If InStr(ex.Message.ToLower, UnknownCodeExceptionMessageFlag) > 0 Then
                                        Return MergeRowStatus.UnknownCodes
                                    End If
                                    LogMergeError("Execute View Cmd update.", drwMergeView.ID, ex.Message & " sql=" & strSQL)
                                    Return MergeRowStatus.MergerErrorOccurred
                                End If
                            End Try


                        End If
                    Next
                    Try

                        If Not cmdReal.Transaction Is Nothing Then
                            cmdReal.Transaction.Commit()
                        End If
                        ' Makes the same facility link as the insert path, but the connection is
                        ' checked again before the insert and closed after it; any error is
                        ' swallowed, so the row still reports Matched.
                        If drwMergeView.ID = MergeViews.Baby OrElse drwMergeView.ID = MergeViews.Party OrElse drwMergeView.ID = MergeViews.System_Person Then 'merge extracts to this candidate db since we have a match at the current facility.
                            cmdReal.CommandTimeout = 8
                            cmdReal.CommandText = InsertValuesFromRowsIntoQuery("insert into party_known_to_facility (party_id,facility_id) " &
                                                                                "select  @id ,'" & mstrFacilityID & "' " &
                                                                                "where not exists (select party_id from party_known_to_facility where party_id = @id  and facility_id ='" & mstrFacilityID & "') ",
                                                                                drwMatched)
                            Try
                                CheckConnection(cnnReal)
                                cmdReal.ExecuteNonQuery()
                                CloseConnection(cnnReal)
                            Catch ex As Exception
                                'don't log as error
                            End Try
                            cmdReal.CommandTimeout = intCandidateConnectionTimeout
                        End If
                        CloseConnection(cnnReal)
                    Catch ex As Exception
                        CloseConnection(cnnReal)
                        LogMergeError("Execute View Cmd Commit.", drwMergeView.ID, ex.Message & " sql=" & strSQL)
                        Return MergeRowStatus.MergerErrorOccurred
                    End Try


                    ' Matched is returned even when every update command was blank or failed with
                    ' a fail_ok other than "N".
                    Return MergeRowStatus.Matched
                Else
                    Return MergeRowStatus.RowSkipped
                End If

        End Select

        Return MergeRowStatus.RowSkipped
    End Function

    ''' <summary>
    ''' Handles a facility row whose id equals the facility being merged, meaning the incoming
    ''' facility matched an existing candidate facility. The import_batch and merge_view_sql_queue
    ''' rows in the merge database are moved from the old id to the matched id. Both updates must
    ''' run before mgidMergingFacility is replaced, because they select rows by the old id.
    ''' Afterwards the batch data source and the facility ID variable are refreshed for the new id.
    ''' Any other facility row leaves everything unchanged.
    ''' </summary>
    Private Sub CheckForCurrentFacilityMatched(ByRef drMerge As DataRow, ByRef drMatchedto As DataRow)

        Dim pk_Merge As New HTKeySet("id")
        Dim pk_Matched As New HTKeySet("id")

        pk_Merge.GetValuesFromRow(drMerge)
        pk_Matched.GetValuesFromRow(drMatchedto)
        If mgidMergingFacility.Equals(pk_Merge(0)) Then
            'need to change facility_id in import_bacth
            Common.ExecuteCommand(Me.MergeConnectString(False), "update import_batch set facility_id = '" & pk_Matched(0).ToString & "' where facility_id = '" & mgidMergingFacility.ToString & "'", intMergeConnectionTimeout)
            Common.ExecuteCommand(Me.MergeConnectString(False), "update merge_view_sql_queue set facility_id = '" & pk_Matched(0).ToString & "' where facility_id = '" & mgidMergingFacility.ToString & "'", intMergeConnectionTimeout)
            mgidMergingFacility = pk_Matched(0)
            If mdsMerge IsNot Nothing Then
                mdsMerge.ShareBatchDataSourceWithFacility(Me.BatchID, mgidMergingFacility)
            End If
            SetupMergingFacilityIDVar()
        End If

        pk_Merge = Nothing
        pk_Matched = Nothing
    End Sub

#Region " text manipulation "
    Private Function InsertFieldValuesIntoQuery(ByRef dr As DataRow, ByVal strFieldStartMarker As Char, strSQL As String) As String

        Dim strStringValue As String
        Dim strFieldName As String
        Dim intEndLoc As Integer
        Dim intStartLoc As Integer
        Dim intFirstFieldStartLoc As Integer
        Dim blnIsLikeCondition As Boolean = False

        InsertFieldValuesIntoQuery = strSQL
        Dim sb As New StringBuilder(strSQL)  'used instead of string concat for improved performance.
        intStartLoc = sb.ToString.LastIndexOf(strFieldStartMarker)
        ' A text whose first "select" begins within its first ten characters is treated as a
        ' lookup. If any field it names, other than facility_id, exists in dr but is null, the
        ' whole query becomes an empty string so that callers skip it.
        If intStartLoc > 0 Then
            'check to see if this is a LIKE condition
            Dim strTest As String = strSQL.Substring(0, intStartLoc).ToLower
            If strTest.IndexOf("select") > -1 AndAlso strTest.IndexOf("select") < 10 Then
                blnIsLikeCondition = True
            End If
        End If
        Do While intStartLoc > 0
            ' intEndLoc is searched in the original strSQL. This matches sb because only text to
            ' the right of intStartLoc has been changed so far.
            intEndLoc = strSQL.IndexOf(" ", intStartLoc)
            strFieldName = Trim(strSQL.Substring(intStartLoc + 1, intEndLoc - intStartLoc - 1))
            sb = sb.Remove(intStartLoc, strFieldName.Length + 1)  'delete passed char and the field name which followed it in the SQL
            If (blnIsLikeCondition) AndAlso (strFieldName <> "facility_id") AndAlso (dr.Table.Columns.Contains(strFieldName)) AndAlso dr.IsNull(strFieldName) Then
                Return String.Empty
            End If
            strStringValue = GetFieldParameterStringValue(dr, strFieldName)
            sb = sb.Insert(intStartLoc, strStringValue)
            intFirstFieldStartLoc = intStartLoc
            ' The next search runs backward from the inserted value's first character, so the new
            ' text is checked only at that one position and the earlier markers are found next.
            intStartLoc = sb.ToString.LastIndexOf(strFieldStartMarker, intFirstFieldStartLoc)
        Loop
        InsertFieldValuesIntoQuery = sb.ToString

    End Function

    ''' <summary>
    ''' Turns one field of dr into a SQL literal. Strings and DateTimes are single-quoted, Guids are
    ''' quoted in braces, and other types are written bare through ToString. A missing column or
    ''' DBNull becomes "NULL " with a trailing space, except facility_id, which falls back to the
    ''' current merging facility in braces. Any exception is logged as a warning and also yields
    ''' "NULL ".
    ''' </summary>
    Private Function GetFieldParameterStringValue(ByRef dr As DataRow, ByVal field_name As String) As String
        Dim strBeginDelimit As String
        Dim strEndDelimit As String
        Dim strAppend As String = ""
        Dim objtoInsert As Object
        Dim strFieldTypeName As String
        Dim d As DateTime
        GetFieldParameterStringValue = ""
        Try
            ' A '%' anywhere after the first character marks a pattern: it is stripped from the
            ' field name and appended inside the quotes, e.g. field "last_name%" with value Smi
            ' gives 'Smi%'.
            If field_name.IndexOf("%"c) > 0 Then
                strAppend = "%"
                field_name = field_name.Replace("%", "")
            Else
                strAppend = ""
            End If
            If Not (dr.Table.Columns.Contains(field_name) AndAlso Not dr.IsNull(field_name)) Then
                If field_name = "facility_id" Then
                    GetFieldParameterStringValue = "'{" & mgidMergingFacility.ToString & "}'"
                Else
                    'for matched records (update), this will preserve the existing IDs
                    GetFieldParameterStringValue = "NULL "
                End If
            Else
                objtoInsert = dr.Item(field_name)
                strFieldTypeName = objtoInsert.GetType().ToString()
                If strFieldTypeName = "System.String" Then
                    strBeginDelimit = "'"
                    strEndDelimit = "'"
                    ' A 40-character string that IsStringGuid accepts is delimited like a Guid
                    ' instead of as a plain string.
                    If objtoInsert.ToString.Length = 40 Then
                        'handle case where guid is passed in as string
                        If IsStringGuid(objtoInsert.ToString) Then
                            strBeginDelimit = "'{"
                            strEndDelimit = "}'"
                        End If
                    End If
                    ' Escaping is applied only to string values, and only after their delimiters
                    ' have been chosen.
                    objtoInsert = RemoveMergeParameterCharactersFromStringValue(objtoInsert.ToString)
                ElseIf strFieldTypeName = "System.DateTime" Then
                    strBeginDelimit = "'"
                    strEndDelimit = "'"
                    d = CType(objtoInsert, DateTime)
                    ' The text form of a DateTime comes from SQLDateTimeString, not from ToString.
                    objtoInsert = SQLDateTimeString(d)
                ElseIf strFieldTypeName = "System.Guid" Then
                    strBeginDelimit = "'{"
                    strEndDelimit = "}'"
                Else
                    strBeginDelimit = ""
                    strEndDelimit = ""
                End If
                GetFieldParameterStringValue = strBeginDelimit & objtoInsert.ToString & strAppend & strEndDelimit
            End If
        Catch ex As System.Exception
            LogMessage("Warning: field not found for query creation in table:" & dr.Table.TableName, field_name)
            GetFieldParameterStringValue = "NULL "
        End Try

    End Function

    ''' <summary>
    ''' Prepares a string value for a single-quoted SQL literal: single quotes and '@' are doubled,
    ''' and '|' and '$' become '-'. Example: O'Brien|x becomes O''Brien-x.
    ''' </summary>
    Private Function RemoveMergeParameterCharactersFromStringValue(ByVal original As String) As String
        'double up quotes
        If original.IndexOf("'"c) > -1 Then
            original = original.Replace("'", "''")
        End If
        If original.IndexOf("@"c) > -1 Then
            original = original.Replace("@", "@@")
        End If
        If original.IndexOf("|"c) > -1 Then
            original = original.Replace("|"c, "-"c)
        End If
        If original.IndexOf("$"c) > -1 Then
            original = original.Replace("$"c, "-"c)
        End If

        Return original
    End Function

    ''' <summary>
    ''' Both marker kinds are filled from the same row. The presence checks use InStr with
    ''' CompareMethod.Text, so they ignore case.
    ''' </summary>
    Private Overloads Function InsertValuesFromRowsIntoQuery(ByVal strSQL As String, ByRef row As DataRow) As String

        If InStr(strSQL, SQLFieldMarker, CompareMethod.Text) > 0 Then
            strSQL = InsertFieldValuesIntoQuery(row, SQLFieldMarker, strSQL)
        End If
        If InStr(strSQL, SQLParentFieldMarker, CompareMethod.Text) > 0 Then
            strSQL = InsertFieldValuesIntoQuery(row, SQLParentFieldMarker, strSQL)
        End If
        Return strSQL

    End Function

    ''' <summary>
    ''' Works like InsertValuesFromRowsIntoQuery, except that parent markers are filled from
    ''' parentrow when one is given and from row otherwise.
    ''' </summary>
    Public Shadows Function InsertValuesFromRowsIntoQueryWithParentRow(ByVal strSQL As String, ByRef row As DataRow, Optional ByRef parentrow As DataRow = Nothing) As String

        If InStr(strSQL, SQLFieldMarker, CompareMethod.Text) > 0 Then
            strSQL = InsertFieldValuesIntoQuery(row, SQLFieldMarker, strSQL)
        End If
        If InStr(strSQL, SQLParentFieldMarker, CompareMethod.Text) > 0 Then
            'use | since the parent and the child both could be added at the current facility -- don't want to update the wrong match
            If Not parentrow Is Nothing Then
                strSQL = InsertFieldValuesIntoQuery(parentrow, SQLParentFieldMarker, strSQL)
            Else
                strSQL = InsertFieldValuesIntoQuery(row, SQLParentFieldMarker, strSQL)
            End If

        End If
        Return strSQL

    End Function

    ''' <summary>
    ''' Fills markers in three passes. Field markers come from row; grandparent and parent markers
    ''' come from the matched keys in parentmatch, and from row's own fields only when parentmatch
    ''' is missing or empty. For grandparent markers the parent's parent is preferred, then
    ''' parentmatch itself. An empty result from the first pass is returned at once so the caller
    ''' skips the query, and IndexOf &gt; 0 means a marker at position 0 does not start a pass.
    ''' </summary>
    Public Function InsertValuesFromRowsIntoQueryWithParentMatch(ByVal strSQL As String, ByRef row As DataRow, ByRef parentmatch As MergeKeyMatch) As String
        If strSQL.IndexOf(SQLFieldMarker) > 0 Then
            strSQL = InsertFieldValuesIntoQuery(row, SQLFieldMarker, strSQL)
            If strSQL = String.Empty Then
                Return String.Empty
            End If
        End If
        If strSQL.IndexOf(SQLGrandParentFieldMarker) > 0 Then
            If parentmatch IsNot Nothing AndAlso Not parentmatch.IsEmpty AndAlso parentmatch.Parent IsNot Nothing AndAlso Not parentmatch.Parent.IsEmpty Then
                strSQL = parentmatch.Parent.Matched.InsertKeyValuesIntoSQL(SQLGrandParentFieldMarker, strSQL)
            ElseIf parentmatch IsNot Nothing AndAlso Not parentmatch.IsEmpty Then
                strSQL = parentmatch.Matched.InsertKeyValuesIntoSQL(SQLGrandParentFieldMarker, strSQL)
            Else
                strSQL = InsertFieldValuesIntoQuery(row, SQLGrandParentFieldMarker, strSQL)
            End If
        End If

        If strSQL.IndexOf(SQLParentFieldMarker) > 0 Then
            If parentmatch IsNot Nothing AndAlso Not parentmatch.IsEmpty Then
                strSQL = parentmatch.Matched.InsertKeyValuesIntoSQL(SQLParentFieldMarker, strSQL)
            Else
                strSQL = InsertFieldValuesIntoQuery(row, SQLParentFieldMarker, strSQL)
            End If

        End If
        Return strSQL
    End Function

#End Region
    ''' <summary>
    ''' Rolls back to the named savepoint, or the whole transaction when no name is given, and
    ''' ignores any error from the rollback. t is ByRef and cleared in Finally, so the caller's
    ''' variable becomes Nothing; when a writable property such as cmdReal.Transaction is passed, VB
    ''' copies Nothing back into it.
    ''' </summary>
    Private Sub RollBackFailOK(Optional ByRef t As SqlTransaction = Nothing, Optional ByVal strTxNAme As String = "")
        If t Is Nothing Then
            'nothing to do
        Else
            Try
                If strTxNAme = "" Then
                    t.Rollback()
                Else
                    t.Rollback(strTxNAme)
                End If

            Catch ex As Exception
                'eat this exception
            Finally
                t = Nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Makes sure cmdReal runs under a new ReadUncommitted transaction on cnnReal and sets a
    ''' savepoint named after the row, returning that name for RollBackFailOK. Any transaction
    ''' already on cmdReal is rolled back, not committed, before the new one starts. An empty return
    ''' means the old transaction could not be cleared, and the error has been logged.
    ''' </summary>
    Private Function BeginMergeTransaction(ByRef dr As DataRow) As String
        Dim strsavepointName As String

        'create unique name for transaction
        strsavepointName = dr.Item(0).ToString.Replace("-", "")
        strsavepointName = strsavepointName.Replace("{", "")
        strsavepointName = strsavepointName.Replace("}", "")
        strsavepointName = strsavepointName.Replace("'", "")
        strsavepointName = strsavepointName.Replace(" ", "")
        strsavepointName = "M" & Microsoft.VisualBasic.Left(strsavepointName, 31)
        ' When either side has no transaction, a new one is started directly. When both exist, the
        ' rollback and restart are guarded, so a failure is logged and an empty name is returned.
        If txReal Is Nothing Or cmdReal.Transaction Is Nothing Then
            If Not cmdReal.Transaction Is Nothing Then
                RollBackFailOK(cmdReal.Transaction)
            End If
            txReal = cnnReal.BeginTransaction(IsolationLevel.ReadUncommitted)
            cmdReal.Transaction = txReal
        Else
            Try
                RollBackFailOK(cmdReal.Transaction)
                txReal = cnnReal.BeginTransaction(IsolationLevel.ReadUncommitted)
                cmdReal.Transaction = txReal
            Catch ex As Exception
                LogMergeError("Cannot clean up existing transaction", 0, ex.Message)
                Return ""
            End Try
        End If
        txReal.Save(strsavepointName)
        Return strsavepointName

    End Function
#End Region

#Region "Logging"
    ''' <summary>
    ''' Closes the log file if one is open and deletes it; any error, such as a locked file, is
    ''' ignored.
    ''' </summary>
    Public Sub ClearMergeLog()
        Try
            If mintLogFileNumber <> -1 Then
                FileSystem.FileClose(mintLogFileNumber)
            End If
            If IO.File.Exists(mstrLogFilePath) Then
                IO.File.Delete(mstrLogFilePath)
            End If
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Closes any open log first, so at most one handle is held, then appends to an existing file
    ''' or creates a new one. With an empty path no file is opened. mintLogFileNumber holds -1 when
    ''' no file is open.
    ''' </summary>
    Private Sub OpenLogFile()
        CloseLogFile()
        If mstrLogFilePath <> "" Then
            Dim intFileNumber As Integer = FreeFile()
            If IO.File.Exists(mstrLogFilePath) Then
                FileSystem.FileOpen(intFileNumber, mstrLogFilePath, OpenMode.Append)
            Else
                FileSystem.FileOpen(intFileNumber, mstrLogFilePath, OpenMode.Output)
            End If
            mintLogFileNumber = intFileNumber
        End If
    End Sub

    Private Sub CloseLogFile()
        Try
            If mintLogFileNumber <> -1 Then
                FileSystem.FileClose(mintLogFileNumber)
                mintLogFileNumber = -1
            End If
            ' FileSystem.Reset closes every file opened through the VB FileOpen functions, not
            ' just the log, and it runs on both paths.
            FileSystem.Reset()
        Catch ex As Exception
            FileSystem.Reset()
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reports an error three ways: the MergeError event when events are captured, LogMessage, and
    ''' the error table through WriteErrorMessagetoDB. Errors logged without a batch use Guid.Empty
    ''' as the batch id. If the database write fails, only a note pointing to the log file is added
    ''' to the log.
    ''' </summary>
    Public Sub LogMergeError(ByVal strMessage As String, ByVal intViewID As Short, Optional ByVal strMoreInformation As String = "N-A")
        If mblnCaptureEvents Then
            RaiseEvent MergeError(strMessage, strMoreInformation, mblnAbortMerge)
        End If
        LogMessage(strMessage, strMoreInformation)
        Try
            Dim BatchID As Guid
            If mBatch Is Nothing Then 'merge extracts
                BatchID = Guid.Empty
            Else
                BatchID = Me.BatchID
            End If
            mdsViews.WriteErrorMessagetoDB(BatchID, mgidMergingFacility, intViewID, strMessage, strMoreInformation)
        Catch ex As Exception
            'attempt to log to file when unable to log to db.
            LogMessage("Could not write to DB Error Log.  Please check the log file for more info: " & mstrLogFilePath, ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Reports mblnAbortMerge, the same flag that LogMergeError hands to MergeError handlers.
    ''' </summary>
    Public ReadOnly Property MergeWasAborted() As Boolean
        Get
            Return mblnAbortMerge
        End Get
    End Property

End Class
