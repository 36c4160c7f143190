Option Explicit On 

Partial Public Class Merger
  'Public Method is to be called only from "Merge Explorer" in HiTrack 4 Support 

  Public Function UpdateCodeManuallyForView(ByVal gidBatchID As Guid, ByVal strFieldName As String, _
                                            ByVal strExistingCode As String, ByVal strNewCode As String, _
                                            ByVal intMergeViewID As Integer) As Boolean
    ' Replaces one code value with another for a field in two places: in the cached merge table
    ' for the view, which is then saved with the batch id, and then in the database, through
    ' queued updates. The queued updates cover every base table mapped to the same convert table
    ' and are limited to this batch. It returns False when the view id is unknown, or when any
    ' later step throws; that error is logged.
    Dim strBaseTableName As String, drSearch() As DataRow, drMergeViewRow As DataAccess.DsMergeViews.Merge_ViewRow
    Dim intIndex As Long, intCodeIndex As Short, colDataParams As Hashtable, strSQL As String, drCodes() As DataRow
    Dim strExistingCodeSQLText As String, strNewCodeSQLText As String, drSearchList() As DataRow

    'first select merge view row based on id
    drSearch = mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)
    ' Select returns an empty array rather than Nothing when no view has this id, so this is where
    ' an unknown view id leaves the method.
    If drSearch.Length = 0 Then Return False
    drMergeViewRow = CType(drSearch(0), DataAccess.DsMergeViews.Merge_ViewRow)
    If drMergeViewRow Is Nothing Then Return False
    Try
      ' True asks for the dataset-side table name, so the Select below runs against the matching
      ' table in mdsMerge, not a database table.
      strBaseTableName = GetBaseDataBaseTableName(drMergeViewRow, True)

      'update merge dataset
      drSearch = mdsMerge.Tables(strBaseTableName).Select(FilterColumnName(strFieldName) & " = '" & FilterLiteral(strExistingCode) & "'")
      ' The filter is built by FilterColumnName and FilterLiteral. For field code and existing
      ' value O'Neil it reads "[code] = 'O''Neil'". Each matching row gets the new code, and its
      ' other columns are left as they were.
      For intIndex = 0 To drSearch.Length - 1
        drSearch(intIndex).Item(strFieldName) = strNewCode
      Next
      colDataParams = New Hashtable
      ' The batch id is the only parameter that UpdateWithParams receives, and only this view's
      ' table is saved.
      colDataParams.Add("batch_id", gidBatchID)


      mdsMerge.UpdateWithParams(colDataParams, New String() {strBaseTableName})

      'update database
      strNewCodeSQLText = Common.SQLText(strNewCode, True)
      ' Both codes pass through Common.SQLText before they are placed between the single quotes of
      ' the statements queued below.
      strExistingCodeSQLText = Common.SQLText(strExistingCode, True)
      strSQL = ""
      InitDBObjects(strSQL) 'strSQL is not used here
      ' Only the first mapping row for this field and view is used, and only for its
      ' Convert_Table. Every mapping row that shares that convert table, in any view, then gets
      ' its own update. A code change therefore reaches all tables using the same code list.
      drSearchList = mdsRules.Code_Value_Mapping.Select("Merge_Field = '" & FilterLiteral(strFieldName) & "' and merge_view_id = " & intMergeViewID.ToString)
      ' With no mapping for the field, the dataset change above still stands and True is returned,
      ' but no SQL is queued.
      If drSearchList.Length > 0 Then
        drCodes = mdsRules.Code_Value_Mapping.Select("Convert_Table = '" & drSearchList(0).Item("Convert_Table") & "'")
        drSearchList = Nothing
        For intCodeIndex = 0 To drCodes.Length - 1
          ' Each statement is queued under the mapping row's own view id. With Base_Table_Name
          ' person, Merge_Field sex and codes M to F, it reads "update person set sex = 'F' where
          ' sex = 'M' and batch_id = '<batch>'".
          AddCommandToSQLQueue(CInt(drCodes(intCodeIndex).Item("merge_view_id")), _
                                 "update " & drCodes(intCodeIndex).Item("Base_Table_Name") & " set " & _
                                 drCodes(intCodeIndex).Item("Merge_Field") & " = '" _
                                 & strNewCodeSQLText & "' where " & drCodes(intCodeIndex).Item("Merge_Field") & " = '" _
                                 & strExistingCodeSQLText _
                               & "' and batch_id = '" & gidBatchID.ToString & "'"
                                )

        Next
        ' The queued updates run only here, after every mapping row has added its statement.
        ExecuteSQLQueue(0)
      End If
      Return True
    Catch ex As Exception
      ' Nothing is rolled back. Dataset rows changed before the failure keep their new values in
      ' mdsMerge.
      LogMergeError("Could not update code manually", CShort(drMergeViewRow.ID), ex.Message)
      Return False
    End Try
  End Function

  ''' <summary>
  ''' Makes a value usable inside a single-quoted DataTable.Select literal by doubling each single
  ''' quote. Nothing becomes an empty string, so the filter then compares against ''.
  ''' </summary>
  Private Shared Function FilterLiteral(ByVal value As String) As String
    If value Is Nothing Then Return String.Empty
    Return value.Replace("'", "''")
  End Function

  ''' <summary>
  ''' Wraps a column name in square brackets for DataTable expression syntax, escaping backslash and
  ''' closing bracket with a backslash. For example, a]b becomes [a\]b]. Nothing yields [].
  ''' </summary>
  Private Shared Function FilterColumnName(ByVal name As String) As String
    If name Is Nothing Then name = String.Empty
    Return "[" & name.Replace("\", "\\").Replace("]", "\]") & "]"
  End Function


  ''' <summary>
  '''   Fill the Merge Dataset
  ''' </summary>
  Public Function FillMergeDataSet(ByVal dataset_table_name As String, _
                                   ByVal select_text As String, ByVal imported_data_filter As String, _
                                   ByVal parent_criteria As String, ByVal order_by As String, _
                                   ByVal base_table_preface As String) As MergeRowStatus

    ' Loads rows into mdsMerge under dataset_table_name. The query is made from the concatenated
    ' select, filter, parent criteria and order pieces, rewritten by InsertMergeStatusColumn. When
    ' no exception occurs it returns Imported. Exceptions reach the caller after the Finally block
    ' has released the connection, command and adapter.
    Dim cn As New SqlClient.SqlConnection(MergeConnectString(False))
    Dim cmd As New SqlClient.SqlCommand()
    Dim da As New SqlClient.SqlDataAdapter()
    Dim mdsDS As DataSet

    cmd.Connection = cn
    cmd.CommandType = CommandType.Text
    ' CommandTimeout is in seconds, so MergeConnectionTimeout is read as seconds here.
    cmd.CommandTimeout = CInt(MergeConnectionTimeout)
    mdsDS = New DataSet()

    Try
    ' The connection is opened explicitly. DataAdapter.Fill leaves an already-open connection
    ' open, so closing it falls to the Finally block.
    cn.Open()

    'here we want to bring only rows that are "imported"
    cmd.CommandText = _
        InsertMergeStatusColumn( _
                                select_text _
                                & imported_data_filter _
                                & parent_criteria _
                                & order_by, base_table_preface)
    da.SelectCommand = cmd
    ' The four pieces are joined with no separators, so each piece must carry its own spacing and
    ' keywords. Fill adds the rows to the named table, creating the table if it is absent.
    da.Fill(mdsMerge, dataset_table_name)

    Finally
      ' The close is skipped when the connection is already closed. The command and adapter are
      ' disposed either way.
      If Not cn Is Nothing AndAlso Not cn.State = ConnectionState.Closed Then cn.Close()
      cmd.Dispose()
      da.Dispose()
    End Try
    cn = Nothing

    Return MergeRowStatus.Imported

  End Function


  ''' <summary>
  '''   The Function will fill all dependant tables in the structure, prior to SQL Merge
  ''' </summary>
  ''' <param name = "parent_pk"></param>
  ''' <param name = "mv">It takes the view_id into account not the base table</param>
  Public Function FillMergeDataSetDependencies(ByVal parent_pk As Common.HTKeySet, ByVal mv As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_ViewRow, Optional ByVal one_data_table_name As String = "") As MergeRowStatus
    ' Recursively caches the dependency tree under one parent row. For each dependent view it
    ' loads child rows from the database into mdsMerge, using parameters taken from the parent
    ' key, facility, batch and the parent-child key mapping. It then calls itself for each
    ' selected child row. The result is the status reported by the children, but once
    ' MergerErrorOccurred is seen it is kept. Any exception is logged and returns
    ' MergerErrorOccurred.
    Dim colDataParams As New Hashtable
    Dim deps() As DataAccess.DsMergeViews.Merge_View_DependencyRow
    Dim intDepIndex As Short, strFK As String
    Dim gidPK As Guid, drMergeTableRows() As DataRow, intIndex As Long, strCriteria As String
    Dim dtMergeTable As DataTable
    Dim mv_child As DataAccess.DsMergeViews.Merge_ViewRow, pk_child As Common.HTKeySet, pk_child_row As Common.HTKeySet
    Dim intResult As MergeRowStatus

    ' Hashtable.Add throws on a duplicate key. That is why these parameters are cleared and
    ' rebuilt at the end of each dependency pass before facility_id and batch_id are added again.
    GetForiegnKeyParamsForView(colDataParams, parent_pk, mv.ID)
    deps = GetDependantViews(mv.ID, False)
    Try
      For intDepIndex = 0 To deps.Length - 1
        mv_child = Merge_ViewDataRow(deps(intDepIndex).view_id)
        If Not mv_child Is Nothing Then
          'detrmine childs mv and the key fields to query base table, by
          '   comparing the child pk fields with the child keys
          pk_child = New Common.HTKeySet
          pk_child_row = New Common.HTKeySet(mv_child.primary_keys)
          ' The parent's value under the dependency's prim_key must be a Guid. Otherwise this cast
          ' throws, and the whole call ends as MergerErrorOccurred.
          gidPK = CType(parent_pk.ItemByKeyName(deps(intDepIndex).prim_key), Guid)
          strFK = deps(intDepIndex).for_key
          'add one key representing the mapping between the two views
          pk_child.AddKeySet(strFK, gidPK)
          colDataParams.Add("facility_id", mstrFacilityID)

          colDataParams.Add("batch_id", mBatch.GetBatchID)
          'query for the dependant rows based on values from the parent
          colDataParams = pk_child.ToHashTable(colDataParams)
          ' Fill puts the child rows into the child view's dataset table, which keeps rows from
          ' earlier calls as well.
          mdsMerge.Fill(colDataParams, GetBaseDataBaseTableName(mv_child, True))
          dtMergeTable = mdsMerge.Tables(GetBaseDataBaseTableName(mv_child, True))
          ' Only Person and Party children are narrowed to rows whose foreign key equals the
          ' parent guid. For every other child view the empty filter returns all rows currently in
          ' that table.
          If deps(intDepIndex).view_id = MergeViews.Person _
              OrElse deps(intDepIndex).view_id = MergeViews.Party Then
            ' The foreign key is matched both as Common.GetDelimitedStringData of the guid and as
            ' the guid's plain text, so either stored form is found.
            strCriteria = "(" & strFK & " = " & Common.GetDelimitedStringData(gidPK) & ") or (" & strFK & " = '" & gidPK.ToString & "')"
          Else
            strCriteria = ""
          End If
          drMergeTableRows = dtMergeTable.Select(strCriteria)
          'now iterate thru each row caching the tree for that row
          For intIndex = 0 To drMergeTableRows.Length - 1
            ' pk_child_row is reused, so each row's key values overwrite the previous ones just
            ' before the recursive call. The recursion stops at views with no dependants.
            pk_child_row.GetValuesFromRow(drMergeTableRows(intIndex))
            Dim intChildResult As MergeRowStatus = FillMergeDataSetDependencies(pk_child_row, mv_child)
            ' When there are no dependants or no rows, the enum's zero value is returned.
            If intResult <> MergeRowStatus.MergerErrorOccurred Then intResult = intChildResult
          Next
          'clear colDataParams for next loop
          colDataParams.Clear()
          GetForiegnKeyParamsForView(colDataParams, parent_pk, mv.ID)
        End If
      Next
      Return intResult
    Catch ex As Exception
      LogMergeError("Cannot fill cache deps for " & mv.view_name, _
                    CShort(mv.ID), ex.Message)
      Return MergeRowStatus.MergerErrorOccurred
    End Try

  End Function

  ''' <summary>
  ''' Returns the dependent table names depth-first, each followed by a comma. A child's own
  ''' descendants come before its next sibling. If A has child B and B has child C, the result for A
  ''' is "B,C,", and it is empty when there are no dependants.
  ''' </summary>
  Private Function ListofDepTablesCSV(ByRef mv As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_ViewRow, _
                            ByVal for_data_set As Boolean) As String
    Dim intDepIndex As Short, mv_child As DataAccess.DsMergeViews.Merge_ViewRow
    Dim deps() As DataAccess.DsMergeViews.Merge_View_DependencyRow, strResult As String

    strResult = String.Empty
    deps = GetDependantViews(mv.ID, False)
    For intDepIndex = 0 To deps.Length - 1
      mv_child = Merge_ViewDataRow(deps(intDepIndex).view_id)
      strResult &= GetBaseDataBaseTableName(mv_child, for_data_set) & ","
      strResult &= ListofDepTablesCSV(mv_child, for_data_set)
    Next
    Return strResult
  End Function

  ''' <summary>
  ''' Puts the first key value under every parameter name a dependent query might use. Baby fills
  ''' baby_id and person_id. Person and System_Person fill person_id and contact_id, and set baby_id
  ''' to DBNull. Party-like views fill party_id and for_party_id, while all other views set those
  ''' two to DBNull. Because Add throws on duplicates, ht must not already hold any of these names.
  ''' </summary>
  Private Sub GetForiegnKeyParamsForView(ByRef ht As Hashtable, _
                                       ByVal pk As Common.HTKeySet, _
                                       ByVal view_id As Integer)
    If ht Is Nothing Then ht = New Hashtable
    ht.Add("object_id", pk(0))
    ht.Add("obj_id", pk(0))

    If view_id = MergeViews.Baby Then
      ht.Add("baby_id", pk(0))
      ht.Add("person_id", pk(0))
    ElseIf view_id = MergeViews.Person _
           OrElse view_id = MergeViews.System_Person Then
      ht.Add("baby_id", DBNull.Value)
      ht.Add("person_id", pk(0))
      ht.Add("contact_id", pk(0))
    End If
    Select Case view_id
      Case MergeViews.Party, MergeViews.Facility, MergeViews.Person, MergeViews.Baby, MergeViews.System_Person
        ht.Add("for_party_id", pk(0))
        ht.Add("party_id", pk(0))
      Case Else
        ht.Add("for_party_id", DBNull.Value)
        ht.Add("party_id", DBNull.Value)
    End Select

  End Sub
  ''' <summary>
  ''' Used after a subject row has been matched to a different existing record. It repoints each
  ''' dependent child row's foreign key from the subject's first key to the matched key in mdsMerge,
  ''' releases waiting rows, and queues matching SQL against the base tables. Nothing in this method
  ''' runs the queue.
  ''' </summary>
  Public Sub CascadeForeignKeyChangesInMergeData(ByRef parent_mv As HiTrack_4.BusinessLayer.DataAccess.DsMergeViews.Merge_ViewRow, _
                                                 ByRef match As MergeKeyMatch)
    Dim strChildTableName As String, strChildCriteria As String
    Dim drMergeTableRows() As DataRow, mv_child As DataAccess.DsMergeViews.Merge_ViewRow
    Dim deps() As DataAccess.DsMergeViews.Merge_View_DependencyRow, intDepIndex As Short
    Dim strPreviousMatch As String, strSingleKey As String
    Dim strSQLForChildRows As String

    Try
      ' When the subject and matched keys are equal there is nothing to cascade. A failing
      ' comparison also ends the method quietly.
      If match.Subject.Equals(match.Matched) Then Return
    Catch ex As Exception
      Return
    End Try
    deps = GetDependantViews(parent_mv.ID, True)
    strPreviousMatch = String.Empty
    strSingleKey = String.Empty
    strSingleKey = match.Subject(0).ToString()
    strChildCriteria = ""
    strChildTableName = ""
    strSQLForChildRows = ""
    ' Assigning the enum values to Strings gives their numeric text, which is what the CASE
    ' expressions in the SQL below compare.
    Dim int_status_imported As String = Merger.MergeRowStatus.WaitingForDependants
    Dim int_change_to_status As String = Merger.MergeRowStatus.Imported
    Try
      For intDepIndex = 0 To deps.Length - 1

        mv_child = Merge_ViewDataRow(deps(intDepIndex).view_id)
        If Not mv_child Is Nothing Then
          strChildTableName = GetBaseDataBaseTableName(mv_child, True)
          ' For Guid columns the old key is matched both with and without braces. Other columns
          ' are compared as plain text.
          If mdsMerge.Tables(strChildTableName).Columns(deps(intDepIndex).for_key).DataType Is GetType(System.Guid) Then
            strChildCriteria = deps(intDepIndex).for_key & "='{" & strSingleKey & "}' or " & deps(intDepIndex).for_key & "='" & strSingleKey & "'"
          Else
            strChildCriteria = deps(intDepIndex).for_key & "='" & strSingleKey & "'"
          End If

          'changing the row in the merge db
          'search for all the child  rows referencing the old value using the filter 
          drMergeTableRows = mdsMerge.Tables(strChildTableName).Select(strChildCriteria)
          ' The replacement key is worked out only once, from the first child view that reaches
          ' this point, using that dependency's prim_key. It is then reused for every later
          ' dependency.
          If strPreviousMatch.Equals(String.Empty) Then
            strPreviousMatch = match.Matched.ItemByKeyName(deps(intDepIndex).prim_key).ToString()
            ' A 36-character value is parsed as a Guid. Guid.Empty becomes the marker NULL, which
            ' later causes child keys to be cleared or child rows to be deleted.
            If strPreviousMatch.Length = 36 Then

              Dim g As New Guid(strPreviousMatch)
              If g = Guid.Empty Then
                strPreviousMatch = "NULL"
              End If
            End If
          End If
          Dim intIndex As Integer
          'now iterate thru each Merge row, updating child rows  FK with the one we just got from T-SQL
          For intIndex = 0 To drMergeTableRows.Length - 1
            'if strPreviousMatch = NULL then assign Nothing else assign 
            If strPreviousMatch <> "NULL" Then
              drMergeTableRows(intIndex)(deps(intDepIndex).for_key) = strPreviousMatch
            Else
              drMergeTableRows(intIndex)(deps(intDepIndex).for_key) = DBNull.Value
            End If
            ' A child that was waiting for its parent is set back to Imported now that its foreign
            ' key is resolved.
            If drMergeTableRows(intIndex)("merge_status") = Merger.MergeRowStatus.WaitingForDependants Then
              drMergeTableRows(intIndex)("merge_status") = Merger.MergeRowStatus.Imported
            End If
          Next
          If strPreviousMatch <> "NULL" Then
            ' Only the SET start of the update is built here. The status CASE and the WHERE clause
            ' are appended later, unless a delete replaces it.
            strSQLForChildRows = "update " & GetBaseDataBaseTableName(mv_child, False) & " set " & deps(intDepIndex).for_key & "='" & strPreviousMatch & "'"
          Else
            strSQLForChildRows = "update " & GetBaseDataBaseTableName(mv_child, False) & " set " & deps(intDepIndex).for_key & "=NULL"
          End If
          ' With no real match, Contact_Role and medical id children are deleted instead of being
          ' cleared. The delete is limited to this batch and to the old key, with and without
          ' braces.
          If mv_child.ID = MergeViews.Contact_Role AndAlso strPreviousMatch = "NULL" Then
            strSQLForChildRows = "delete from contact_role where batch_id =  '" & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') "
          ElseIf (mv_child.ID = MergeViews.Baby_Medical_ID OrElse mv_child.ID = MergeViews.Person_Medical_ID) AndAlso strPreviousMatch = "NULL" Then
            strSQLForChildRows = "delete from Person_Assigned_Medical_ID_for_Birth_at_Facility where batch_id =  '" & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') "
          ElseIf (mv_child.ID = MergeViews.Person_Has_Race OrElse mv_child.ID = MergeViews.Person_Has_Ethnicity) Then
            If (strPreviousMatch = "NULL") Then
              strSQLForChildRows = "delete from " & GetBaseDataBaseTableName(mv_child, False) & " where batch_id =  '" & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') "
            Else

              Dim strArrPrimKeys() As String = mv_child.primary_keys.Split(New Char() {","c})
              Dim intI As Integer, strPKString As String = ""
              For intI = 0 To strArrPrimKeys.Length - 1
                If Not deps(intDepIndex).for_key = strArrPrimKeys(intI) Then
                  strPKString &= strArrPrimKeys(intI) & ","
                End If
              Next
              ' The trailing comma left by the loop is removed before the text is used in GROUP
              ' BY.
              If Not strPKString = "" Then
                strPKString = strPKString.Substring(0, strPKString.Length - 1)
              End If

              strSQLForChildRows = "if exists (select 1 from " & GetBaseDataBaseTableName(mv_child, False) _
                & " where batch_id = '" & BatchID.ToString & "' and " _
                & deps(intDepIndex).for_key & " in ('" & strPreviousMatch _
                & "','" & strSingleKey & "','{" & strSingleKey _
                & "}') group by " & strPKString & " having COUNT(*)>1) delete from " & GetBaseDataBaseTableName(mv_child, False) & " where batch_id = '" & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') else update " _
                & GetBaseDataBaseTableName(mv_child, False) & " set " & deps(intDepIndex).for_key & "='" & strPreviousMatch & "'"

              ' This is appended after the else-update, so the status reset and the batch/old-key
              ' WHERE apply only to the update branch.
              strSQLForChildRows = strSQLForChildRows & " , merge_status = case when merge_status=" & int_status_imported _
                & " then " & int_change_to_status & " else merge_status end where batch_id = '" _
                & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') "
            End If

          Else
            ' Every child view not handled above gets the status reset and WHERE added to the
            ' update started earlier. This includes a NULL update for ordinary children.
            strSQLForChildRows = strSQLForChildRows & " , merge_status = case when merge_status=" & int_status_imported _
              & " then " & int_change_to_status & " else merge_status end where batch_id = '" _
              & BatchID.ToString & "' and " & deps(intDepIndex).for_key & " in ('" & strSingleKey & "','{" & strSingleKey & "}') "
          End If

          ' The statement is queued under the child view's id and is not run here.
          AddCommandToSQLQueue(deps(intDepIndex).view_id, strSQLForChildRows)
        End If
      Next
    Catch ex As Exception
      ' Errors are logged and not rethrown. Statements queued before the failure stay in the
      ' queue.
      LogMergeError("Cannot cascade foreign key changes for " & parent_mv.view_name, _
                    CShort(parent_mv.ID), ex.Message)
    End Try
  End Sub

  ''' <summary>
  ''' Loads the batch's rows with a given merge_status into either a new HT4MergeDataSet or the
  ''' merger's own mdsMerge, which is cleared first. The load can be limited to one view's table and
  ''' to a row count. On failure the exception text is appended to strMessage and Nothing is
  ''' returned.
  ''' </summary>
  <CLSCompliant(False)> _
  Public Function GetMergeDataSetByStatus(ByVal gidBatchId As Guid, ByVal intMergeStatus As MergeRowStatus, _
                                          ByVal intLimitRows As Integer, ByRef strMessage As String, _
                                          ByVal blnSyncMergerDataSet As Boolean, _
                                          ByVal strOptionalMergeViewName As String) As HT4MergeDataSet

    Dim colDataParams As Hashtable
    Dim mdsRowsByStatus As HT4MergeDataSet

    ' PrepareBatch runs first. The view-name lookup after it is outside the Try, so an unknown
    ' name throws to the caller.
    PrepareBatch(gidBatchId)
    ' A view's rows are in the set's table for it (views 20 and 40 share one).
    If strOptionalMergeViewName <> "" Then strOptionalMergeViewName = GetBaseDataBaseTableName(CType(mdsViews.Merge_View.Select("view_name = '" & strOptionalMergeViewName & "'")(0), DataAccess.DsMergeViews.Merge_ViewRow), True)

    If Not blnSyncMergerDataSet Then
      mdsRowsByStatus = New HT4MergeDataSet(Me.MergeConnectString(False), HT4MergeDataSet.State.Merge, Me.intMergeConnectionTimeout)
    Else
      ' The merger's own set is made on first use (a manual merge before any automatic one).
      If mdsMerge Is Nothing Then ClearAllCachedMergeRows()
      mdsRowsByStatus = mdsMerge
      If strOptionalMergeViewName <> "" Then
        ' With a view name, only that table is emptied, so the other cached tables in mdsMerge
        ' keep their rows.
        mdsRowsByStatus.Tables(strOptionalMergeViewName).Clear()
      Else
        mdsRowsByStatus.Clear()
      End If
    End If

    colDataParams = New Hashtable
    ' Constraint checking is turned off, so the tables can be filled one at a time, or in part,
    ' without checks against related rows.
    mdsRowsByStatus.EnforceConstraints = False
    colDataParams.Add("facility_id", Me.mstrFacilityID)
    colDataParams.Add("merge_status", intMergeStatus)
    colDataParams.Add("batch_id", gidBatchId)
    colDataParams.Add("object_id", CType(Nothing, Guid))
    Try
      If strOptionalMergeViewName = "" Then
        ' A limit of 0 means all matching rows are loaded.
        If intLimitRows = 0 Then
          mdsRowsByStatus.Fill(colDataParams)
        Else
          mdsRowsByStatus.FillLimitedRows(intLimitRows, colDataParams)
        End If
      Else
        If intLimitRows = 0 Then
          mdsRowsByStatus.Fill(colDataParams, strOptionalMergeViewName)
        Else
          mdsRowsByStatus.FillLimitedRows(intLimitRows, colDataParams, strOptionalMergeViewName)
        End If
      End If
    Catch ex As Exception
      strMessage &= ex.Message
      Return Nothing
    End Try

    Return mdsRowsByStatus

  End Function

  ''' <summary>
  ''' Copies every column except CHANGE_DATETIME and ID from the incoming row onto the cached row
  ''' with the same primary key, then saves that table for the batch. It returns ErrorOccured when
  ''' zero or several cached rows match, or when anything throws.
  ''' </summary>
  Public Function ManualUpdateMergeRow(ByVal drwMerge As DataRow, ByVal intMergeViewID As Integer, _
                                      ByVal gidBatchID As Guid) As BatchStatus
    Dim strBaseTableName As String

    Dim drMergeViewRow As DataAccess.DsMergeViews.Merge_ViewRow
    Dim keySet As Common.HTKeySet
    Dim colDataParams As Hashtable
    Dim drFound() As DataRow
    Dim intMergeStatus As MergeRowStatus

    ' An unknown view id throws here, outside the Try, before the Nothing check on the row.
    drMergeViewRow = CType(mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)(0), DataAccess.DsMergeViews.Merge_ViewRow)
    If drwMerge Is Nothing Then Return BatchStatus.NoRowsToMerge

    keySet = New Common.HTKeySet(drMergeViewRow.primary_keys)
    keySet.GetValuesFromRow(drwMerge)
    colDataParams = New Hashtable
    colDataParams.Add("batch_id", gidBatchID)
    strBaseTableName = GetBaseDataBaseTableName(drMergeViewRow, True)
    Try
      With mdsMerge.Tables(strBaseTableName)
        drFound = .Select(keySet.GetQueryString(True, ""))
        If drFound.Length = 1 Then
          'update original row
          'with new values from incoming data row
          'set status to merge attempt
          If .Columns.Contains("merge_status") AndAlso Not drFound(0).IsNull("merge_status") Then

            intMergeStatus = CType(drFound(0).Item("merge_status"), MergeRowStatus)
          Else
            intMergeStatus = MergeRowStatus.Imported
          End If
          Dim intColIndex As Short
          For intColIndex = 0 To .Columns.Count - 1
            If Not .Columns.Item(intColIndex).ColumnName.ToUpper = "CHANGE_DATETIME" _
               And Not .Columns.Item(intColIndex).ColumnName.ToUpper = "ID" Then
              ' The incoming row must have every column of the cached table. Otherwise Item throws
              ' and ErrorOccured is returned.
              drFound(0).Item(.Columns.Item(intColIndex).ColumnName) = drwMerge.Item(.Columns.Item(intColIndex).ColumnName)
            End If
          Next
          ' update  status so that row is waiting to be merged again
          ' keep row as ingested (0)
          If intMergeStatus = MergeRowStatus.WaitingForManualResolution _
          OrElse intMergeStatus = MergeRowStatus.MergerErrorOccurred Then drFound(0).Item("merge_status") = MergeRowStatus.Imported


          ' After a reset from WaitingForManualResolution or MergerErrorOccurred the row is saved
          ' as Imported; any other status becomes the incoming row's value.
          mdsMerge.UpdateWithParams(colDataParams, New String() {strBaseTableName})
          'return a status that indicates that if to merge of not
          Return BatchStatus.MergeSuccessfulNoProblems
        Else
          Return BatchStatus.ErrorOccured
        End If
      End With
    Catch ex As Exception
      LogMergeError("Failed on Manual update of merge data", 0, ex.Message)
      Return BatchStatus.ErrorOccured

    End Try

  End Function

  ''' <summary>
  ''' Takes the first row of the table named after the view's view_name, not its base table, and
  ''' hands it to the DataRow overload. An unknown view, a missing table or an empty table is logged
  ''' in the Catch. The Nothing check then logs again and returns MergerErrorOccurred.
  ''' </summary>
  Public Function ManualMergeSingleRowIntoView(ByVal gidBatchId As Guid, ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, _
                                               ByVal intMergeViewID As Integer, ByVal blnForceNewRow As Boolean, _
                                               ByVal intMergeLevel As Short, ByRef strMessage As String) As MergeRowStatus

    Dim drMergeRow As DataRow = Nothing, drMergeViewRow As DataAccess.DsMergeViews.Merge_ViewRow
    Try
      drMergeViewRow = CType(mdsViews.Merge_View.Select("id = " & intMergeViewID.ToString)(0), DataAccess.DsMergeViews.Merge_ViewRow)
      drMergeRow = dsMergeDataSetwithSingleMergeTableAndRow.Tables(drMergeViewRow.view_name).Rows(0)
    Catch
      LogMergeError("single row merge was called with incorrect parameters!", CShort(intMergeViewID), "N-A")
    End Try

    If drMergeRow Is Nothing Then
      LogMergeError("single row merge was called with incorrect parameters! (row not found)", CShort(intMergeViewID), "N-A")
      Return MergeRowStatus.MergerErrorOccurred
    End If

    Return ManualMergeSingleRowIntoView(gidBatchId, drMergeRow, intMergeViewID, blnForceNewRow, intMergeLevel, strMessage)
  End Function


End Class
