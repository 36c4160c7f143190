Imports System.IO
Imports System.Text

Imports HiTrack_4.BusinessLayer.DataAccess

Imports HiTrack_4.BusinessLayer.DataAccess.dsHT4Merge
Imports HiTrack_4.BusinessLayer.DataAccess.dsHT4MergeTableAdapters
Imports System.Data.SqlClient

Partial Public Class Merger

#Region "Member Descriptions"

       '5/25/10 data access changes


#End Region

       ''' <summary>
       ''' Writes one tab-separated line (time, message, details) to the merge log. If no log number
       ''' is held (-1), it opens the log itself and closes it again at the end, so a call made
       ''' outside a merge run still reaches the file and leaves nothing open behind it.
       ''' </summary>
       Friend Sub LogMessage(ByVal strMessage As String, Optional ByVal strMoreInformation As String = "None")
           ' A log not held open by a merge run is opened for this message alone and closed after it.
           Dim blnOpenedHere As Boolean = (mintLogFileNumber = -1)
           If blnOpenedHere Then
               OpenLogFile()
           End If
           ' Nothing is written when no log path is set or the open did not give a positive file
           ' number. The message is then dropped without an error.
           If mstrLogFilePath <> "" AndAlso mintLogFileNumber > 0 Then
               Try
                   ' mblnNoErrors acts as a "header not yet written" flag. The column header goes
                   ' out before the first message only, and clearing the flag stops it from being
                   ' repeated.
                   If mblnNoErrors Then
                       PrintLine(mintLogFileNumber, "Time" & vbTab & "Message" & vbTab & "Details" & vbCr)
                       mblnNoErrors = False
                   End If
                   ' strMessage and strMoreInformation are local copies, so the ByRef cleanup
                   ' rewrites them before they are printed. A line break or tab inside a message
                   ' would otherwise split the record or shift its columns.
                   LoggableString(strMessage)
                   LoggableString(strMoreInformation)
                   PrintLine(mintLogFileNumber, Now.ToString & vbTab & strMessage & vbTab & strMoreInformation & vbCr)

               Catch exIO As IOException
                   ' After an IO failure the log is reopened once and the same line is printed
                   ' again. A second failure is rethrown to the caller.
                   Try
                       CloseLogFile()
                       OpenLogFile()
                       PrintLine(mintLogFileNumber, Now.ToString & vbTab & strMessage & vbTab & strMoreInformation & vbCr)
                   Catch exR As Exception
                       Throw exR
                   End Try

               Catch ex As Exception
                   Throw ex
               End Try
           End If
           ' Only a log opened by this call is closed here. A log held open by the caller stays
           ' open.
           If blnOpenedHere Then CloseLogFile()
       End Sub

       ''' <summary>
       ''' Rewrites the caller's variable in place so it fits one tab-separated log cell. CRLF and
       ''' lone CR become spaces and tabs become dashes, so "a" &amp; vbCrLf &amp; "b" turns into "a
       ''' b". CRLF is replaced first so each pair yields one space rather than two.
       ''' </summary>
       Private Sub LoggableString(ByRef string_to_log As String)
           string_to_log = string_to_log.Replace(vbCrLf, " ")
           string_to_log = string_to_log.Replace(vbCr, " ")
           string_to_log = string_to_log.Replace(vbTab, "-")
       End Sub

       ''' <summary>
       ''' Queues a statement that sets the merge status of the current row instead of running it at
       ''' once. The statement is either built from the view row and keys or taken from strMergeSQL
       ''' with its placeholder filled in. Waiting, error and unknown-code statuses also push the
       ''' parent rows into WaitingForDependants.
       ''' </summary>
       Public Function UpdateMergeStatus(ByRef drMV As DsMergeViews.Merge_ViewRow, ByVal intMergeStatus As MergeRowStatus, _
                                                        ByVal ksMerge As Common.HTKeySet, _
                                                        Optional ByVal strMergeSQL As String = Nothing) As Boolean
           Dim strUpdate As String
           ' VB string equality treats Nothing and "" alike, so an empty strMergeSQL also takes
           ' this branch and gets a generated statement.
           If strMergeSQL = Nothing Then
               strUpdate = GetUpdateStrForMergeStatus(drMV, intMergeStatus, ksMerge)
               ' An empty generated statement means there is nothing to queue. The call returns
               ' False before the parent cascade runs.
               If strUpdate = "" Then
                   Return False
               End If

           Else
               strUpdate = ReplaceMergeStatusPlaceHolder(strMergeSQL, intMergeStatus)

           End If
           Dim blnQueued As Boolean
           Try
               ' AddCommandToSQLQueue catches its own execution errors and returns False. This
               ' Catch sees only errors it lets through, such as a connection that fails to open.
               blnQueued = AddCommandToSQLQueue(drMV.ID, strUpdate)

           Catch ex As Exception
               LogMergeError("Failed to update merge status", drMV.ID, ex.Message)
               Return False

           End Try
           ' The parent cascade runs once the statement has been handed to the queue, even when
           ' that queue insert returned False.
           If intMergeStatus = MergeRowStatus.WaitingForManualResolution _
           Or intMergeStatus = MergeRowStatus.MergerErrorOccurred _
           Or intMergeStatus = MergeRowStatus.UnknownCodes Then
               Me.MarkParentsAsWaitingOnDependants(ksMerge, drMV)
           End If
           Return blnQueued

       End Function

       ''' <summary>
       ''' Splices " merge_status = &lt;n&gt; " over the first occurrence of the placeholder and
       ''' keeps the text on both sides. For a status whose value is 3 the gap becomes "
       ''' merge_status = 3 ". The SQL must contain the placeholder, or IndexOf gives -1 and the
       ''' first Substring throws.
       ''' </summary>
       Private Function ReplaceMergeStatusPlaceHolder(ByVal strMergeSQL As String, ByVal intMergeStatus As MergeRowStatus) As String
           Dim intPlaceHolderLen As Integer = Merger.UpdateMergerStatusPlaceHolder.Length
           Dim intPlaceHolderIndex As Integer = strMergeSQL.IndexOf(Merger.UpdateMergerStatusPlaceHolder)
           Return strMergeSQL.Substring(0, intPlaceHolderIndex) & " merge_status = " & _
               CInt(intMergeStatus).ToString & " " & _
               strMergeSQL.Substring(intPlaceHolderIndex + intPlaceHolderLen, strMergeSQL.Length - intPlaceHolderIndex - intPlaceHolderLen)

       End Function
       ''' <summary>
       ''' Moves this row's parents to WaitingForDependants through the data set's cascade call for
       ''' the current facility and batch. Only parents still in one of the five listed statuses
       ''' change. The list goes over as a comma-separated string of the enum values. Any failure is
       ''' logged and reported as False.
       ''' </summary>
       Public Function MarkParentsAsWaitingOnDependants(ByRef ksM As Common.HTKeySet, ByRef drwMV As DsMergeViews.Merge_ViewRow) As Boolean

           Try
               Dim strCascadeKeyValue As String = CascadingKeyValueForView(drwMV.ID, ksM)
               ' The parent statuses the cascade may change: still imported, matched, added, waiting on
               ' its dependants or held by unknown codes.
               mdsMerge.CascadeUpMergeStatusForView(drwMV.ID, mgidMergingFacility, MergeRowStatus.WaitingForDependants, strCascadeKeyValue, (CInt(MergeRowStatus.Imported) & " ," & _
                                                   CInt(MergeRowStatus.Matched) & "," & CInt(MergeRowStatus.NoMatchFoundAdded) & "," & _
                                                    CInt(MergeRowStatus.WaitingForDependants) & "," & CInt(MergeRowStatus.UnknownCodes)), _
                                                     mBatch.GetBatchID)
               Return True

           Catch ex As Exception
               LogMergeError("Cannot update status rows parent Rows. ", drwMV.ID, ex.Message)
               Return False

           End Try

       End Function

       ''' <summary>
       ''' Picks the key value that links a row of the given view to its parent in the cascade
       ''' calls.
       ''' </summary>
       Private Function CascadingKeyValueForView(ByVal intViewID As Short, ByRef ksValues As Common.HTKeySet) As String
           Select Case intViewID
               ' Views whose rows hang off their parent through their second key column.
               Case MergeViews.Person_Medical_ID, MergeViews.Contact_Role, MergeViews.Baby_Medical_ID
                   Return ksValues(1).ToString
               Case Else
                   ' Every other view cascades on its first key column.
                   Return ksValues(0).ToString
           End Select

       End Function

       ''' <summary>
       ''' Reverses MarkParentsAsWaitingOnDependants. Parents still in WaitingForDependants for this
       ''' row's key are released to a ready status, and a failure is logged and returns False.
       ''' </summary>
       Public Function MarkWaitingParentsAsReadyToBeCleanedUp(ByRef ksMergeKeys As Common.HTKeySet, _
                                   ByRef drwMV As DsMergeViews.Merge_ViewRow) As Boolean

           Try
               Dim strCascadeKeyValue As String = CascadingKeyValueForView(drwMV.ID, ksMergeKeys)
               ' Parents normally return to Matched. In a conversion into a blank database they
               ' return to Imported instead.
               Dim intReadyState As MergeRowStatus = MergeRowStatus.Matched
               If mmlMergingLevel = MergeLevel.Conversion_into_Blank_HT4_DB Then
                   intReadyState = MergeRowStatus.Imported
               End If
               mdsMerge.CascadeUpMergeStatusForView(drwMV.ID, mgidMergingFacility, _
                                                   intReadyState, strCascadeKeyValue, _
                                                    CInt(MergeRowStatus.WaitingForDependants), _
                                                    mBatch.GetBatchID)
               Return True

           Catch ex As Exception
               LogMergeError("Cannot update status rows parent Rows. (cleanup)", drwMV.ID, ex.Message)
               Return False

           End Try


       End Function

       ''' <summary>
       ''' Stores one SQL statement as a row of Merge_View_SQL_Queue, tagged with view, facility and
       ''' batch, so ExecuteSQLQueue can run it later. The connection and command are created on
       ''' first use and reused by later calls.
       ''' </summary>
       Public Function AddCommandToSQLQueue(ByVal intViewID As Integer, ByVal strCommandText As String) As Boolean

           ' A reused connection is reopened here because every call closes it when it finishes.
           ' An error on open is not caught in this method and goes to the caller.
           If Me.cnnM Is Nothing Then
               cnnM = New System.Data.SqlClient.SqlConnection
               cnnM.ConnectionString = MergeConnectString(False)
               cnnM.Open()
           Else
               If cnnM.State = ConnectionState.Closed Then
                   cnnM.Open()
               End If
           End If

           If cmdM Is Nothing Then
               cmdM = New System.Data.SqlClient.SqlCommand
               cmdM.CommandType = CommandType.Text
               cmdM.Connection = cnnM
           End If
           cmdM.CommandText = "insert into Merge_View_SQL_Queue (view_id,sql_text,facility_id,batch_id) " & _
                             "values (@view_id,@sql_text,@facility_id,@batch_id)"
           ' The command object is shared across calls. Without clearing, AddWithValue would add a
           ' second set of the same parameter names.
           cmdM.Parameters.Clear()
           cmdM.Parameters.AddWithValue("@view_id", intViewID)
           cmdM.Parameters.AddWithValue("@sql_text", strCommandText)
           ' A Nothing facility id is stored as an empty string so the parameter always carries a
           ' value.
           cmdM.Parameters.AddWithValue("@facility_id", If(mstrFacilityID, String.Empty))
           cmdM.Parameters.AddWithValue("@batch_id", mBatch.GetBatchID.ToString)
           Try
               cmdM.ExecuteNonQuery()
               cnnM.Close()
           Catch ex As Exception
               LogMergeError("Could not add command to SQL queue", intViewID, ex.Message)
               Return False
           Finally
               If Not cnnM Is Nothing Then
                   If Not cnnM.State = ConnectionState.Closed Then
                       cnnM.Close()
                   End If
               End If
           End Try

           Return True

       End Function

       ''' <summary>
       ''' Runs the queued statements for one view in the current batch and facility through the
       ''' heavy-duty connection and the prepared command cmdExecuteSQLQueue. Returns True on
       ''' success. An exception is logged with its full text, and the function then ends without a
       ''' Return, giving False.
       ''' </summary>
       Public Function ExecuteSQLQueue(ByVal intViewID As Integer) As Boolean

           ' The connection string from MergeConnectString(True) is set only while the connection
           ' is closed, since it cannot change on an open connection.
           If cnnHeavyDutyMerge.State = ConnectionState.Closed Then
               cmdExecuteSQLQueue.Connection = cnnHeavyDutyMerge
               cnnHeavyDutyMerge.ConnectionString = MergeConnectString(True)
               cnnHeavyDutyMerge.Open()
           End If

           Dim intRecords As Integer
           Try
               cmdExecuteSQLQueue.Parameters("@view_id").Value = intViewID
               cmdExecuteSQLQueue.Parameters("@batch_id").Value = mBatch.GetBatchID
               cmdExecuteSQLQueue.Parameters("@facility_id").Value = Me.mgidMergingFacility
               intRecords = 0
               ' @rowlimit is sent as the row limit and also read back as a status.
               ' QueueNotFinished is seeded first so the loop runs at least once.
               cmdExecuteSQLQueue.Parameters("@rowlimit").Value = QueueNotFinished
               ' Each pass sends QueueRowLimit and executes again. The loop repeats only while
               ' execution leaves @rowlimit equal to QueueNotFinished, and intRecords counts
               ' passes, not rows. The pass count is capped at QueueRowLimit.
               Do While cmdExecuteSQLQueue.Parameters("@rowlimit").Value = QueueNotFinished And intRecords < QueueRowLimit
                   cmdExecuteSQLQueue.Parameters("@rowlimit").Value = Merger.QueueRowLimit
                   cmdExecuteSQLQueue.ExecuteNonQuery()
                   intRecords += 1
               Loop

               ' Reaching the cap is logged as an error, but the method still returns True. The
               ' rest of the queue may be left unexecuted.
               If intRecords = QueueRowLimit Then
                   Me.LogMergeError("Exceeded Limit for executing SQL Queue!", intViewID, " batch = " & mBatch.GetBatchID.ToString)
               End If
               cnnHeavyDutyMerge.Close()
               Return True

           Catch ex As Exception
               LogMergeError("Could not execute batch cmds for view ", intViewID, ex.ToString)
           Finally

               If Not cnnHeavyDutyMerge Is Nothing Then
                   If cnnHeavyDutyMerge.State = ConnectionState.Open Then
                       cnnHeavyDutyMerge.Close()
                   End If
               End If

           End Try

       End Function


       ''' <summary>
       ''' Decides whether a field may be overwritten by comparing change times. The latest incoming
       ''' change-log entry for the field is checked against the matched record's latest history
       ''' entry. When there is no history, it is checked against existing_row_date. Only a strictly
       ''' later incoming time wins, so equal times keep the existing value.
       ''' </summary>
       Private Function ShouldUpdateFieldBasedOnFieldChangeDate(ByVal incoming_party_id As Guid, ByVal matched_to_party_id As Guid, ByVal field_name As String, ByVal merge_view_id As Short, _
                                                   ByVal incoming_row_date As Date, ByVal existing_row_date As Date) As Boolean

           ' Change_log holds field names as lowercase words, so a name like "First_Name" is
           ' looked up as "first name".
           field_name = field_name.Replace("_", " ")
           field_name = field_name.ToLower
           Dim aryIncomingRows() As HiTrack_4.BusinessLayer.DataAccess.dsHT4Merge.Change_logRow
           ' Test rows are keyed by test_id in Change_log, while every other view is keyed by
           ' party_id. The descending sort puts the newest change first.
           If merge_view_id = MergeViews.Test Then
               aryIncomingRows = mdsMerge.Change_log.Select("test_id='" & incoming_party_id.ToString & "' and change_field ='" & _
                    field_name & "' and merge_view_id = " & merge_view_id.ToString, _
                    "change_datetime desc")
           Else
               'get latest change date for the field in the incoming data
               aryIncomingRows = mdsMerge.Change_log.Select("party_id='" & incoming_party_id.ToString & "' and change_field ='" & _
                    field_name & "' and merge_view_id = " & merge_view_id.ToString, _
                    "change_datetime desc")

           End If
           If aryIncomingRows.Length = 0 Then
               'if row is on incoming without change information, we won't update the value
               Return False
           End If

           Dim gidUnused As Guid
           ' The returned Guid is not used. Only the date decides the outcome.
           Dim dtmLatestMatchedRowChange As DateTime = mdsMatchHistory.LatestChangeForField(matched_to_party_id, field_name, merge_view_id, gidUnused)

           'Get latest change date for field in the matched data
           If dtmLatestMatchedRowChange.Equals(#1/1/1900#) Then

               If aryIncomingRows(0).change_datetime > existing_row_date Then
                   Return True
               Else
                   Return False
               End If
           Else

               If aryIncomingRows(0).change_datetime > dtmLatestMatchedRowChange Then
                   Return True
               Else
                   Return False

               End If
           End If

       End Function

       ''' <summary>
       ''' Builds an UPDATE on the table named in the second comma-separated entry. It overwrites
       ''' the listed view fields, or every field when the third entry is "all", and keys the WHERE
       ''' clause on the matched row. For "x,Person,first_name,city", Person is the target, and
       ''' first_name and city are the candidates. The first entry is not read here.
       ''' </summary>
       Private Function CreateUpdateSQLforCSFCommandText(ByVal drwMV As DsMergeViews.Merge_ViewRow, ByVal strCommaSeperatedFields As String, _
                                           ByVal drwMerge As DataRow, ByVal drwMatchedReal As DataRow, Optional ByVal UserSpecifiedSubjectFieldsToUseInUpdate As Hashtable = Nothing) As String
           'always overwrite [field] where [condition]
           'incoming data overwrites data on match table for given fields
           'strCommaSeperatedFields is the list of fields to be overwritten in the matched table where all applicable records are overwritten 
           'always applied no matter what
           'if the field is listed, it is overwritten regardless of whether there is history
           Dim arrCSFs() As String = strCommaSeperatedFields.Split(",")
           ' Fewer than three entries leaves no table and no field to work with, so no statement
           ' is produced.
           If arrCSFs.Length < 3 Then

               Return ""
           End If
           Dim NeedToAddFields As Boolean = False
           ' A supplied hashtable narrows the update to the fields it holds. Those fields are then
           ' written with a forced overwrite that skips the overwrite-option rules.
           If UserSpecifiedSubjectFieldsToUseInUpdate Is Nothing Then UserSpecifiedSubjectFieldsToUseInUpdate = New Hashtable Else NeedToAddFields = True
           Dim strTargetTable As String = arrCSFs(1)
           Dim ksM As New Common.HTKeySet(drwMV.primary_keys)
           ksM.GetValuesFromRow(drwMerge)
           Dim ksMatched As New Common.HTKeySet(drwMV.primary_keys)
           ksMatched.GetValuesFromRow(drwMatchedReal)

           Dim strUpdate As String = ""
           Dim strField As String
           Dim bAllIncomingFieldsAreConsidered As Boolean = False
           ' The "all" test is case-insensitive, so "All" or "ALL" also selects every field of the
           ' view.
           If arrCSFs(2).ToLower = "all" Then bAllIncomingFieldsAreConsidered = True
           For Each drField As DsMergeViews.Merge_View_FieldRow In mdsViews.Merge_View_Field.Select("view_id = " & drwMV.ID.ToString)
               If NeedToAddFields Then
                   ' Field names are matched from index 1 onward because index 0 is not a field.
                   ' IndexOf finds an exact, case-sensitive entry.
                   If UserSpecifiedSubjectFieldsToUseInUpdate.Contains(drField.merge_field) AndAlso (bAllIncomingFieldsAreConsidered OrElse System.Array.IndexOf(arrCSFs, drField.merge_field) > 0) Then
                       strField = GetOverwriteSQLForField(ksM, ksMatched, drField, drwMerge, drwMatchedReal, True)
                   Else
                       strField = String.Empty
                   End If
               Else
                   If bAllIncomingFieldsAreConsidered OrElse System.Array.IndexOf(arrCSFs, drField.merge_field) > 0 Then
                       strField = GetOverwriteSQLForField(ksM, ksMatched, drField, drwMerge, drwMatchedReal, False)
                   Else
                       strField = String.Empty
                   End If
               End If
               If Not strField.Equals(String.Empty) Then
                   ' Every fragment begins with a space, so any text already collected is longer
                   ' than two characters and the next fragment gets a leading comma.
                   If strUpdate.Length > 2 Then
                       strField = "," & strField
                   End If
                   strUpdate = strUpdate & strField
               End If
           Next
           If strUpdate.Trim = "" Then
               Return ""
           Else
               ' When no field qualifies, an empty string is returned rather than an UPDATE with
               ' an empty SET list.
               strUpdate = "UPDATE " & strTargetTable & " SET " & strUpdate & " where " & ksMatched.GetQueryString(False, "")
           End If

           Return strUpdate

       End Function

       ''' <summary>
       ''' Takes an UPDATE statement built elsewhere and checks each assigned view field against the
       ''' overwrite rules. An assignment that GetOverwriteSQLForField would not make is turned into
       ''' a self-assignment. Text without "UPDATE " is returned unchanged.
       ''' </summary>
       Private Function PreProcessNonCSFUpdateSQL(ByRef incoming_pk As Common.HTKeySet, ByRef matched_to_pk As Common.HTKeySet, _
                       ByVal original_update_sql As String, ByVal view_id As Short, ByRef drwIncoming As DataRow, ByRef drwToUpdate As DataRow, ByVal UserSpecifiedOverwrite As Boolean) As String

           If original_update_sql.ToUpper.IndexOf("UPDATE ") < 0 Then
               Return original_update_sql

           End If

           Dim i As Short = 0
           Dim fields() As DsMergeViews.Merge_View_FieldRow
           Dim intPosition As Integer
           fields = mdsViews.Merge_View_Field.Select("view_id=" & view_id.ToString)
           For i = 0 To fields.Length - 1
               ' A field counts as assigned when its merge name is followed by a space or "=". The
               ' check below also requires a space or comma before it, so a longer column that
               ' merely ends with the same name is not taken for it.
               intPosition = original_update_sql.IndexOf(fields(i).merge_field & " ")
               If intPosition < 1 Then
                   intPosition = original_update_sql.IndexOf(fields(i).merge_field & "=")
               End If
               If intPosition > 1 Then
                   If original_update_sql.Substring(intPosition - 1, 1) = " " OrElse original_update_sql.Substring(intPosition - 1, 1) = "," Then
                       'this is a field.
                       If GetOverwriteSQLForField(incoming_pk, matched_to_pk, fields(i), drwIncoming, drwToUpdate, UserSpecifiedOverwrite).Equals(String.Empty) Then
                           ' An empty result means the incoming value should not replace the
                           ' current one, so this column's assignment is neutralised in place.
                           Call NullifyUpdateForField(original_update_sql, fields(i).dest_field)
                       End If
                   End If
               End If
           Next

           Return original_update_sql

       End Function

       ''' <summary>
       ''' Replaces one assignment in an UPDATE with "field=field ", so the column keeps its value
       ''' and the SET list stays valid. In "UPDATE Person SET first_name= 'X', city= 'Y' WHERE
       ''' id=5", nullifying city gives "... first_name= 'X', city=city WHERE id=5".
       ''' </summary>
       Private Sub NullifyUpdateForField(ByRef update_sql As String, ByVal field_name As String)
           Dim strNew As StringBuilder = New StringBuilder(update_sql)
           Dim intFieldPosition As Integer = update_sql.ToUpper.IndexOf(field_name.ToUpper)
           ' The assignment ends at the next comma. For the last field in the SET list, where no
           ' comma follows, it ends at WHERE.
           Dim intEndingComma As Integer = update_sql.IndexOf(",", intFieldPosition)

           If intEndingComma < 0 Then
               intEndingComma = update_sql.ToUpper.IndexOf("WHERE", intFieldPosition)

           End If
           ' If neither a comma nor WHERE follows the field, the span is negative and the SQL is
           ' left untouched.
           If intEndingComma - intFieldPosition < 1 Then
               Return
           End If
           strNew = strNew.Remove(intFieldPosition, intEndingComma - intFieldPosition)
           strNew = strNew.Insert(intFieldPosition, field_name & "=" & field_name & " ", 1)
           update_sql = strNew.ToString

       End Sub

       ''' <summary>
       ''' Returns one " dest = value" fragment, with no leading comma, when the incoming value
       ''' should replace the existing one, or an empty string when it should not. An incoming null
       ''' never produces a fragment. Errors are logged and also give an empty string.
       ''' </summary>
       Private Function GetOverwriteSQLForField(ByRef incoming_pk As Common.HTKeySet, ByRef matched_to_pk As Common.HTKeySet, _
                   ByRef drwField As DsMergeViews.Merge_View_FieldRow, _
                   ByRef drwIncoming As DataRow, _
                   ByRef drwToUpdate As DataRow, _
                   ByVal UserSpecifiedOverwrite As Boolean) As String

           Dim strSQL As String = ""

           ' Without both a destination column and a source field there is nothing to map.
           If Not drwField.Isdest_fieldNull AndAlso Not drwField.Ismerge_fieldNull Then
               'Continue
           Else
               Return ""
           End If
           Dim datIncomingRowDate As Date = CDate("1/1/1900")
           Dim datExistingRowDate As Date = CDate("1/1/1900")

           ' Row change dates matter only for the N and F options. A missing or unreadable
           ' change_datetime is ignored, and the 1/1/1900 default stays in place.
           If drwField.overwrite_option = "N" Or drwField.overwrite_option = "F" Then
               Try
                   If Not drwIncoming.IsNull("change_datetime") Then
                       datIncomingRowDate = drwIncoming.Item("change_datetime")

                   End If
                   If Not drwToUpdate.IsNull("change_datetime") Then
                       datExistingRowDate = drwToUpdate.Item("change_datetime")

                   End If
               Catch ex As Exception
                   ex = Nothing

               End Try
           End If

           Try
               If Not drwIncoming.IsNull(drwField.merge_field) Then
                   ' A user-requested overwrite bypasses the option rules and the existing value
                   ' entirely.
                   If UserSpecifiedOverwrite Then
                       strSQL = " " & drwField.dest_field & "= " & _
                           Common.GetDelimitedStringData(drwIncoming(drwField.merge_field))
                   ElseIf Not drwToUpdate.IsNull(drwField.dest_field) Then

                       'we will do some special processing depending on the overwrite option
                       Select Case drwField.overwrite_option
                           ' Option A always replaces a non-null existing value.
                           Case "A"
                               If strSQL.Length > 0 Then
                                   strSQL += ","
                               End If
                               strSQL = " " & drwField.dest_field & "= " & _
                                   Common.GetDelimitedStringData(drwIncoming(drwField.merge_field))

                           Case "F"
                               ' Option F defers to the field-level change log, using the first
                               ' key value of each row as the party or test id.
                               If ShouldUpdateFieldBasedOnFieldChangeDate(incoming_pk(0), matched_to_pk(0), drwField.merge_field, drwField.view_id, datIncomingRowDate, datExistingRowDate) Then
                                   If strSQL.Length > 0 Then
                                       strSQL += ","
                                   End If
                                   strSQL = " " & drwField.dest_field & "= " & _
                                       Common.GetDelimitedStringData(drwIncoming(drwField.merge_field))
                               End If

                           Case "N"
                               ' Option N compares whole-row change dates. If both rows lack
                               ' change_datetime, both stay at 1/1/1900, and nothing is
                               ' overwritten.
                               If datIncomingRowDate > datExistingRowDate Then
                                   If strSQL.Length > 0 Then
                                       strSQL += ","
                                   End If
                                   strSQL = " " & drwField.dest_field & "= " & _
                                       Common.GetDelimitedStringData(drwIncoming(drwField.merge_field))
                               End If

                           ' Option B fills the column only if it is still null when the statement
                           ' runs, so a value already present survives.
                           Case "B"
                               If strSQL.Length > 0 Then
                                   strSQL += ","
                               End If
                               strSQL = " " & drwField.dest_field & " = isnull(" & drwField.dest_field & ", " & _
                                   Common.GetDelimitedStringData(drwIncoming(drwField.merge_field)) & ")"

                           Case "X", "Z"
                               'CASCADES done in upper level query


                       End Select
                   Else
                       'the field on the merged data is blank--we always update
                       strSQL = " " & drwField.dest_field & " = " & _
                           Common.GetDelimitedStringData(drwIncoming(drwField.merge_field))
                   End If

               End If

           Catch ex As Exception
               LogMergeError("Could not get field update SQL:", drwField.view_id, ex.Message)
           End Try

           ' A fragment of only spaces counts as empty, so callers can test the result against
           ' String.Empty.
           If strSQL.Trim = "" Then
               Return String.Empty
           Else
               Return strSQL

           End If

       End Function

       ''' <summary>
       ''' Caches the Code_Value_Mapping rules for one merge view in mdrwCVMs. Each call replaces
       ''' the rows selected for the previous view.
       ''' </summary>
       Public Sub SetCodeTranslationMappingsForView(ByVal intMergeViewID As Integer)

           mdrwCVMs = mdsRules.Tables("Code_Value_Mapping").Select("merge_view_id = " & intMergeViewID.ToString)

       End Sub

   End Class
