Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Math
Imports HiTrack_4.BusinessLayer.DataAccess.DsMergeViews
Imports HiTrack_4.BusinessLayer.DataAccess.DsTranslation
Imports Common
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.BusinessLayer.HT4Merge

Partial Public Class Merger
 
#Region " ADO "
#End Region

#Region "Code Values Translation"
#End Region

    ''' <summary>
    ''' Loads every lookup table named by the Code_Value_Mapping rules into the mdsCodeValues cache,
    ''' one DataTable per distinct Convert_Table, for TranslateCodeValuesForField to search later.
    ''' Returns False without touching anything when cnnReal is missing. Returns False, after still
    ''' trying the remaining mappings, when any table fails to load.
    ''' </summary>
    Public Function LoadCodeTableValues(ByVal blnForceRefresh As Boolean, Optional ByVal blnGetEnglishDescriptions As Boolean = False) As Boolean
        If cnnReal Is Nothing Then
            Return False
        End If
        If mcmdFindCodeValue.Connection Is Nothing Then
            mcmdFindCodeValue.Connection = cnnReal
        End If
        If mdaFindCodeValue.SelectCommand Is Nothing Then
            mdaFindCodeValue.SelectCommand = mcmdFindCodeValue
        End If
        If cnnReal.State = ConnectionState.Closed Then
            cnnReal.Open()
        End If

        Dim intIndex As Int16
        Dim strWhere As String
        Dim blnFunctionSuccess As Boolean
        Dim drwCVM As Code_Value_MappingRow
        Dim ex As Exception
        Dim ucr As Code_Value_MappingRow

        ' An empty filter makes Select return every mapping row. mdrwCVMs is rebuilt on each call
        ' and is the same array that the row and key-set translation loops walk.
        strWhere = String.Empty
        blnFunctionSuccess = True
        ' Without a forced refresh the existing cache is kept, and the check below skips any table
        ' already in it. Forcing a refresh makes every lookup table be fetched again.
        If blnForceRefresh Then
            mdsCodeValues = Nothing
            mdsCodeValues = New DataSet("Code Values")
        End If
        mdrwCVMs = Nothing 'We force load cdr and mdr everytime we call set translation values
        mdrwCVMs = mdsRules.Tables("Code_Value_Mapping").Select(strWhere)

        ' The count is converted to Int16, so the loop relies on there being fewer than 32768
        ' mappings.
        For intIndex = 0 To CType(mdrwCVMs.Length - 1, Int16)
            drwCVM = mdrwCVMs(intIndex)
            ucr = drwCVM

            ' Tables are cached by name. Several mappings that share one Convert_Table cause a
            ' single query, made for the first of them.
            If Not mdsCodeValues.Tables(ucr.Convert_Table) Is Nothing Then

            Else
                ' The column order is value field, code field, description field.
                ' TranslateCodeValuesForField relies on the value field being column 0 when it
                ' logs duplicates.
                mcmdFindCodeValue.CommandText = "select " & ucr.Convert_Value_Field & "," & ucr.Convert_Field & "," & drwCVM.Description_Field
                ' The match is a case-insensitive substring test, so any table whose name contains
                ' PARTY or PERSON is limited to rows known to the merging facility. The where
                ' clause is left with an open parenthesis.
                If InStr(ucr.Convert_Table.ToUpper, "PARTY", CompareMethod.Text) > 0 OrElse _
                    InStr(ucr.Convert_Table.ToUpper, "PERSON", CompareMethod.Text) > 0 Then
                    mcmdFindCodeValue.CommandText &= ", upper(convert(varchar(36),system_use_type)) as system_use_type from " & _
                        ucr.Convert_Table & _
                        " with(nolock) inner join party_known_to_facility with(nolock) on party_known_to_facility.party_id = " & _
                        ucr.Convert_Table & ".id" & _
                        " where system_use_type is not null and (party_known_to_facility.facility_id = '" & mgidMergingFacility.ToString & "'"
                Else
                    ' "(1=1 " opens the same parenthesis as the party branch, so the closing code
                    ' below can treat both branches alike.
                    mcmdFindCodeValue.CommandText &= " from " & ucr.Convert_Table & " with(nolock)" & " where (1=1 "
                End If
                ' Example for table person at a normal level: "...where system_use_type is not
                ' null and (party_known_to_facility.facility_id = '<guid>' and <code field> is not
                ' null) ". At the upstream-transfer level the null check is dropped, so rows whose
                ' code field is null are also loaded.
                If mmlMergingLevel <> MergeLevel.HT4X_Upstream_Transfer_Data Then
                    mcmdFindCodeValue.CommandText &= " and " & ucr.Convert_Field & " is not null) "
                Else
                    mcmdFindCodeValue.CommandText &= ") "
                End If
                ' The OR is added after the closing parenthesis. This ensures the merging
                ' facility's own row is loaded even when the earlier conditions would exclude it.
                ' The name test is an exact, case-sensitive match.
                If ucr.Convert_Table = "vwFacility" Then
                    mcmdFindCodeValue.CommandText &= " or vwFacility.id = '" & mgidMergingFacility.ToString & "'"
                End If
                Try
                    ' The table is filled under the Convert_Table name, which is the key for both
                    ' the cache check above and the lookup in TranslateCodeValuesForField.
                    mdaFindCodeValue.Fill(mdsCodeValues, ucr.Convert_Table)
                    ' A large table only triggers a log warning. Its rows are still kept in the
                    ' cache.
                    If mdsCodeValues.Tables(ucr.Convert_Table).Rows.Count > 8000 Then
                        LogMessage("Warning - Lookup table " & ucr.Convert_Table & " has excessive rows.", "None")
                    End If
                Catch ex
                    ' A failed fill is logged and marks the result False, but the loop continues
                    ' with the remaining mappings.
                    LogMergeError("Could not load alt codes for: " & ucr.Convert_Table, 0, " ex=" & ex.Message)
                    blnFunctionSuccess = False
                End Try
            End If
            ucr = Nothing
        Next
        ' The connection is closed whether or not it was already open when this function was
        ' called.
        cnnReal.Close()
        Return blnFunctionSuccess
    End Function
    ''' <summary>
    ''' Checks one field value against the code mappings of a merge view and returns a
    ''' MergeRowStatus. When English descriptions are requested, it also returns the matching
    ''' description through strNiceValue. DBNull values, and fields with no mapping, come back as
    ''' Imported with strNiceValue untouched.
    ''' </summary>
    Public Function TranslateCodeValuesForField(ByVal strFieldName As String, ByVal objFieldValue As Object, ByRef strNiceValue As String _
     , ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, Optional ByVal blnGetEnglish As Boolean = False) As MergeRowStatus
        Dim mrs As MergeRowStatus
        Dim drwCVMs() As Code_Value_MappingRow
        Dim intIndex As Int16
        Dim drwCVM As Code_Value_MappingRow

        If objFieldValue.Equals(DBNull.Value) Then
            Return MergeRowStatus.Imported
        Else
            mrs = MergeRowStatus.Imported
            If blnResetMergeViewTranslations Then
                SetCodeTranslationMappingsForView(intMergeViewID) 'This updates the CVM and MDR data tables
            End If
            ' Only mappings for this view and this exact merge field are used. Zero matches means
            ' the field is not a code field.
            drwCVMs = CType(mdsRules.Code_Value_Mapping.Select("merge_view_id = " & intMergeViewID.ToString _
                     & " and merge_field = '" & strFieldName & "'"), Code_Value_MappingRow())
            If drwCVMs.Length = 0 Then
                Return MergeRowStatus.Imported
            Else
                Try
                    For intIndex = 0 To CType(drwCVMs.Length - 1, Int16)
                        Dim strFilter As String = ""
                        If Not drwCVMs(intIndex).IsUpdate_Import_FilterSQLNull Then _
                            strFilter = drwCVMs(intIndex).Update_Import_FilterSQL
                        drwCVM = drwCVMs(intIndex)
                        ' Anything shorter than 36 characters, the length of a Guid's standard
                        ' text form, is treated as an unknown code. For example, "ABC" is logged
                        ' and returns UnknownCodes at once, without checking any remaining
                        ' mappings. This message is logged even when LogUnknownCodes is off.
                        If objFieldValue.ToString.Length < 36 Then
                            LogMessage("An unknown value was encountered in view #" & intMergeViewID.ToString, objFieldValue.ToString)
                            Return MergeRowStatus.UnknownCodes
                        End If
                        ' Values longer than 36 characters, or any call with blnGetEnglish False,
                        ' fall through with the status still Imported and no lookup done.
                        If blnGetEnglish AndAlso objFieldValue.ToString.Length = 36 Then

                            ' A Convert_Table that never loaded makes Tables return Nothing, so
                            ' Select throws. The Catch below turns that into MergerErrorOccurred.
                            Dim rows() As DataRow = mdsCodeValues.Tables(drwCVM.Convert_Table).Select(drwCVM.Convert_Value_Field & " = '" & objFieldValue.ToString & "'")
                            If rows.Length > 0 Then
                                ' When several cached rows share the value, the first row's
                                ' description is used, and the warning reports that row's first
                                ' column (the value field).
                                strNiceValue = NonNullDataItemString(rows(0), drwCVM.Description_Field)
                                mrs = MergeRowStatus.Matched
                                If mblnLogUnknownCodes AndAlso rows.Length > 1 Then
                                    LogMergeError("Warning! Mutiple alt_codes exist. ", CType(intMergeViewID, Int16), "seeking:" & objFieldValue.ToString & " " & rows(0)(0).ToString & " was used")
                                End If
                            Else
                                If mblnLogUnknownCodes Then
                                    LogMergeError("Unknown Code/Alt ID for code", CType(intMergeViewID, Int16), drwCVM.Merge_Table & " " & drwCVM.Merge_Field & "= " & objFieldValue.ToString)

                                End If
                                mrs = MergeRowStatus.UnknownCodes
                            End If

                        End If
                        ' mrs is overwritten on each iteration, so with several mappings for one
                        ' field, the last mapping that performs a lookup decides the returned
                        ' status.
                        drwCVM = Nothing
                    Next
                    Return mrs
                Catch ex As Exception
                    Return MergeRowStatus.MergerErrorOccurred
                End Try
            End If
        End If
    End Function
    ''' <summary>
    ''' Translates the code-valued keys of a key set, using the mappings currently in mdrwCVMs. Keys
    ''' with no matching mapping are ignored. The result takes any error over any unknown code over
    ''' Imported. For example, one unknown key plus one lookup error returns MergerErrorOccurred.
    ''' </summary>
    Private Function TranslateCodeValuesForKeysSet(ByRef ks As HTKeySet, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean) As MergeRowStatus
        Dim mrsField As MergeRowStatus = MergeRowStatus.Imported
        Dim blnFunctionSuccess As Boolean = False
        Dim intIndex As Int16
        Dim drwCVM As Code_Value_MappingRow
        Dim strNiceValue As String
        Dim intCountofUnknownCodes As Int16 = 0
        Dim intErrors As Int16 = 0
        Dim ucr As Code_Value_MappingRow

        ' blnFunctionSuccess is passed on as the per-field reset flag. The field-level call
        ' therefore refreshes the view's mappings only when this method did not refresh them
        ' itself.
        If blnResetMergeViewTranslations Then
            SetCodeTranslationMappingsForView(intMergeViewID) 'This updates the CVM and MDR data tables
        Else
            blnFunctionSuccess = True
        End If
        For intIndex = 0 To CType(mdrwCVMs.Length - 1, Int16)
            drwCVM = mdrwCVMs(intIndex)
            ucr = drwCVM
            strNiceValue = ""
            If ks.ContainsKeyName(drwCVM.Merge_Field) Then

                'GET NICE VALUE returns code and nicee in one call
                mrsField = TranslateCodeValuesForField(drwCVM.Merge_Field, ks.ItemByKeyName(ucr.Merge_Field), strNiceValue, intMergeViewID, blnFunctionSuccess)
                Select Case mrsField
                    Case MergeRowStatus.Imported, MergeRowStatus.Matched
                        ' A blank nice value leaves the key's original value in place.
                        If strNiceValue.Trim <> "" Then
                            ks.ItemByKeyName(ucr.Merge_Field) = strNiceValue
                        End If
                    Case MergeRowStatus.UnknownCodes
                        intCountofUnknownCodes += 1
                        'LOG ERROR OF UNKNOWN CODE
                        If mblnLogUnknownCodes Then
                            LogMergeError("Unknown Code/Alt ID. ", CType(intMergeViewID, Int16), ucr.Merge_Table & " " & ucr.Merge_Field & "= " & ks.ItemByKeyName(ucr.Merge_Field).ToString)
                        End If
                    Case MergeRowStatus.MergerErrorOccurred
                        intErrors += 1
                        If mblnLogUnknownCodes Then
                            LogMergeError("Error Occurred looking for code", CType(intMergeViewID, Int16), ucr.Merge_Table & " " & ucr.Merge_Field & "= " & ks.ItemByKeyName(ucr.Merge_Field).ToString)
                        End If
                End Select

            End If
            ucr = Nothing
        Next
        If intErrors > 0 Then
            Return MergeRowStatus.MergerErrorOccurred
        ElseIf intCountofUnknownCodes > 0 Then
            Return MergeRowStatus.UnknownCodes
        Else
            Return MergeRowStatus.Imported
        End If
    End Function
    ''' <summary>
    ''' Same walk as the key-set version, but over a DataRow. blnGetEnglish is passed through, so
    ''' Matched fields have their column overwritten with the description. Every mapping in mdrwCVMs
    ''' is applied, so each Merge_Field must exist as a column of the row.
    ''' </summary>
    Public Function TranslateCodeValuesForRow(ByRef drwMergeRow As DataRow, ByVal intMergeViewID As Integer, ByVal blnResetMergeViewTranslations As Boolean, Optional ByVal blnGetEnglish As Boolean = False, Optional ByRef strProblemFields() As String = Nothing) As MergeRowStatus
        Dim mrs As MergeRowStatus = MergeRowStatus.Imported
        Dim blnFunctionSuccess As Boolean = False
        Dim intIndex As Int16
        Dim drwCVM As Code_Value_MappingRow
        Dim strNiceValue As String
        Dim intCountofUnknownCodes As Int16 = 0
        Dim intErrors As Int16 = 0
        Dim ucr As Code_Value_MappingRow

        If blnResetMergeViewTranslations Then
            SetCodeTranslationMappingsForView(intMergeViewID) 'This updates the CVM and MDR data tables
        Else
            blnFunctionSuccess = True
        End If
        For intIndex = 0 To CType(mdrwCVMs.Length - 1, Int16)
            drwCVM = mdrwCVMs(intIndex)
            ucr = drwCVM
            strNiceValue = ""

            'GET NICE VALUE returns code and nicee in one call
            mrs = TranslateCodeValuesForField(drwCVM.Merge_Field, drwMergeRow.Item(ucr.Merge_Field), strNiceValue, intMergeViewID, blnFunctionSuccess, blnGetEnglish)
            Select Case mrs
                Case MergeRowStatus.Imported, MergeRowStatus.Matched
                    If strNiceValue.Trim <> "" Then
                        drwMergeRow.Item(ucr.Merge_Field) = strNiceValue
                    End If
                Case MergeRowStatus.UnknownCodes
                    intCountofUnknownCodes += 1
                    'LOG ERROR OF UNKNOWN CODE
                    If mblnLogUnknownCodes Then
                        LogMergeError("Unknown Code/Alt ID for code", CType(intMergeViewID, Int16), ucr.Merge_Table & " " & ucr.Merge_Field & "= " & drwMergeRow.Item(ucr.Merge_Field).ToString)
                    End If
                    ' Problem fields are collected only when the caller supplies an array.
                    ' Starting from an empty array: the first unknown sets index 0 and grows the
                    ' array to length 2, and a second unknown sets index 1 and grows it to 3. The
                    ' last slot is always left empty, and a non-empty incoming array has its last
                    ' element overwritten.
                    If Not strProblemFields Is Nothing Then
                        If strProblemFields.Length = 0 Then
                            ReDim strProblemFields(0)
                        End If
                        strProblemFields(strProblemFields.Length - 1) = ucr.Merge_Field
                        ReDim Preserve strProblemFields(strProblemFields.Length)
                    End If
                Case MergeRowStatus.MergerErrorOccurred
                    intErrors += 1
                    If mblnLogUnknownCodes Then
                        LogMergeError("Error Occurred looking for code.", CType(intMergeViewID, Int16), ucr.Merge_Table & " " & ucr.Merge_Field & "= " & drwMergeRow.Item(ucr.Merge_Field).ToString)
                    End If
            End Select

            ucr = Nothing
        Next
        ' Errors take precedence over unknown codes. Otherwise the status of the last field is
        ' returned, which can be Matched here.
        If intErrors > 0 Then
            mrs = MergeRowStatus.MergerErrorOccurred
        ElseIf intCountofUnknownCodes > 0 Then
            mrs = MergeRowStatus.UnknownCodes
        End If
        Return mrs
    End Function
    ''' <summary>
    ''' Returns the batch's merge rows that were marked UnknownCodes, limited to intLimitRows, by
    ''' delegating to GetMergeDataSetByStatus.
    ''' </summary>
    <CLSCompliant(False)> Public Function GetUnknownCodesDataSet(ByVal gidBatchID As System.Guid,
     ByVal intLimitRows As Integer, ByRef strMessage As String) As HT4MergeDataSet
        Return GetMergeDataSetByStatus(gidBatchID, MergeRowStatus.UnknownCodes, intLimitRows, strMessage, False, "")

    End Function

    ''' <summary>
    ''' The translation methods read this flag before writing their unknown-code and error logs.
    ''' </summary>
    Public Property LogUnknownCodes() As Boolean
        Get
            Return mblnLogUnknownCodes
        End Get
        Set(ByVal Value As Boolean)
            mblnLogUnknownCodes = Value
        End Set
    End Property
    Public Property Associate_Method_for_Conv() As System_User_Person_Association_Method
        Get
            Return mAssociation_Method
        End Get
        Set(ByVal Value As System_User_Person_Association_Method)
            mAssociation_Method = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds a separate DataSet of copies of the candidate tables from the last
    ''' LoadMatchCandidatesForObject call, so the caller can change them without touching the cached
    ''' set. Match_Candidate is always included, and the other two tables only when present.
    ''' </summary>
    Public Function GetCurrentObjectCandidatesDataSet() As DataSet
        Dim dsCandidates As New DataSet
        dsCandidates.Tables.Add(mdsManualMergeCurrentCandidates.Match_Candidate.Copy)
        If Not mdsManualMergeCurrentCandidates.Tables(TemporaryCandidateTableName) Is Nothing Then
            dsCandidates.Tables.Add(mdsManualMergeCurrentCandidates.Tables(TemporaryCandidateTableName).Copy)
        End If
        If Not mdsManualMergeCurrentCandidates.Tables("Merge1") Is Nothing Then
            dsCandidates.Tables.Add(mdsManualMergeCurrentCandidates.Tables("Merge1").Copy)
        End If

        Return dsCandidates
    End Function

    ''' <summary>
    ''' Uses the first row of the first table as the merge object.
    ''' </summary>
    Public Function LoadMatchCandidatesForObject(ByVal dsMergeDataSetwithSingleMergeTableAndRow As DataSet, ByVal intLimitRows As Integer _
         , ByRef intMissingCandidateCount As Long, ByVal strFirstKeyName As String, ByRef strMessage As String) As Boolean
        Dim drwMergeRow As DataRow = dsMergeDataSetwithSingleMergeTableAndRow.Tables(0).Rows(0)
        Return LoadMatchCandidatesForObject(drwMergeRow, intLimitRows, intMissingCandidateCount, strFirstKeyName, strMessage)
    End Function
    ''' <summary>
    ''' Loads the saved match candidates for one merge object and queries the real database for
    ''' their details. Each detail row gets a ddl_preview text, and the results are kept in
    ''' mdsManualMergeCurrentCandidates for GetCurrentObjectCandidatesDataSet. Candidates whose
    ''' detail query returns nothing are deleted, counted in intMissingCandidateCount, and described
    ''' in strMessage. Returns False only when an unexpected error escapes the outer Try.
    ''' </summary>
    Public Function LoadMatchCandidatesForObject(ByVal drwMergeRow As DataRow, ByVal intLimitRows As Integer _
         , ByRef intMissingCandidateCount As Long, ByVal strFirstKeyName As String, ByRef strMessage As String) As Boolean
        Dim intCounter As Int32
        ' The candidate set is replaced on every call, so earlier results are discarded.
        mdsManualMergeCurrentCandidates = New HT4MergeDataSet(MergeConnectString(False), HT4MergeDataSet.State.Merge, intMergeConnectionTimeout)

        Dim mdsReal As New MergeRealDataSet(mstrCandidateConnect)

        Dim drwViews() As Merge_ViewRow = Nothing
        Dim htSelectTextParameters As Hashtable
        Dim dtReturn As DataTable
        Dim intIndex As Int32

        htSelectTextParameters = New Hashtable
        intMissingCandidateCount = 0

        mdsManualMergeCurrentCandidates.EnforceConstraints = False

        htSelectTextParameters.Add("facility_id", mgidMergingFacility)
        htSelectTextParameters.Add("batch_id", mBatch.GetBatchID)
        ' The object is identified by the value of the merge row's first key column.
        htSelectTextParameters.Add("object_id", drwMergeRow.Item(strFirstKeyName))
        dtReturn = New DataTable
        Try
            mdsManualMergeCurrentCandidates.Match_Candidate.Clear()
            ' A limit of zero means every candidate row is loaded.
            If intLimitRows = 0 Then
                mdsManualMergeCurrentCandidates.Fill(htSelectTextParameters, "Match_Candidate")
            Else
                mdsManualMergeCurrentCandidates.FillLimitedRows(intLimitRows, htSelectTextParameters, "Match_Candidate")
            End If
            Dim htDDLParameters As New Hashtable
            htDDLParameters.Add("facility_id", mgidMergingFacility)
            Dim strSelect As String = String.Empty
            Dim intSelectFieldsViewID As Int16 = 0

            Dim drwMatches() As dsHT4Merge.Match_CandidateRow = CType(mdsManualMergeCurrentCandidates.Match_Candidate.Select, dsHT4Merge.Match_CandidateRow())
            ' With no candidates the method returns before any result table is added to the
            ' candidate set.
            If drwMatches.Length = 0 Then
                Return True
            End If
            Dim ks As New HTKeySet 'Brand new keyset
            ' The view, and its first 'S' command in command_order, are taken from the first
            ' candidate's view_id.
            drwViews = mdsViews.Merge_View.Select("id = " & drwMatches(0).view_id.ToString)
            mdrwSelectText = CType(mdsViews.Merge_View_SQLCommand.Select("command_type = 'S' and view_id = " & drwViews(0).ID.ToString, "command_order"), _
             Merge_View_SQLCommandRow())

            ks = New HTKeySet(drwViews(0).primary_keys)
            intSelectFieldsViewID = drwViews(0).ID
            ' Builds an in-memory column expression from the view's 'P' display fields, skipping
            ' names that end in id. For example, first_name and last_name give
            ' "isnull(first_name,'') + ' ' + isnull(last_name,'')".
            Dim drwSelectFields() As DataRow = mdsViews.Tables("Merge_View_Field").Select("view_id=" _
                & intSelectFieldsViewID.ToString _
                & " and UI_usage='P' and merge_field not like '%id' and merge_field not like '%ID'" _
                , "UI_Sequence")
            For intIndex = 0 To drwSelectFields.Length - 1
                strSelect &= "isnull(" & drwSelectFields(intIndex).Item("merge_field") & ",'')"
                If intIndex < drwSelectFields.Length - 1 Then
                    strSelect &= " + ' ' + "
                End If

            Next
            ' The key set is filled from the merge row and then overwritten with the first
            ' candidate's IDs; intCounter is still 0 at this point. Keys are code-translated only
            ' when there is more than one.
            ks.GetValuesFromRow(drwMergeRow)
            SetKeySetFromMatchCandidateRow(ks, drwMatches(intCounter))
            If ks.KeyCount > 1 Then
                TranslateCodeValuesForKeysSet(ks, intSelectFieldsViewID, True)
            End If

            Dim strOrderBy As String = ""
            Dim strBaseDB As String = GetBaseDataBaseTableName(drwViews(0), False)

            Dim strQuestion As String
            ' The base table supplies the column prefix for the candidate join and the sort order.
            ' Unlisted tables get no prefix and no order by.
            Select Case strBaseDB.ToUpper
                Case "PARTY"
                    strQuestion = "party."
                    strOrderBy = " order by party_name"
                Case "EVENT"
                    strQuestion = "event."
                Case "TEST"
                    strQuestion = "test."
                Case "PERSON"
                    strQuestion = "person."
                    strOrderBy = " order by last_name, first_name, alt_id "

                Case "BABY"
                    strQuestion = "baby."
                    strOrderBy = " order by baby.change_datetime desc"
                Case Else
                    strQuestion = ""

            End Select

            Dim strNewSelect As String = InsertValuesFromRowsIntoQuery(mdrwSelectText(0).Item("real_command_text") & " ", drwMergeRow)
            Dim intInsertionIndex As Integer = -1
            ' Example: "select a from person where x=1" becomes "select a,<merge
            ' db>..Match_Candidate.ID as match_id from person INNER JOIN <merge
            ' db>..match_candidate on person.<key> = candidate_id1 where x=1 and object_id=... and
            ' batch_id=...". A command with no WHERE makes Insert throw, and the outer Catch then
            ' returns False.
            intInsertionIndex = strNewSelect.ToUpper.IndexOf("WHERE")
            strNewSelect = strNewSelect.Insert(intInsertionIndex, "INNER JOIN " & MergeDatabaseName & "..match_candidate on " & strQuestion & ks.KeyNameItem(0) & " = candidate_id1 ")
            strNewSelect = strNewSelect.Insert(strNewSelect.ToUpper.IndexOf("FROM "), "," & MergeDatabaseName & "..Match_Candidate.ID as match_id ")
            strNewSelect = strNewSelect & " and object_id='" & drwMergeRow.Item(strFirstKeyName).ToString.Replace("'", "''") _
             & "' and batch_id = '" & mBatch.GetBatchID.ToString & "' "
            mdsReal.MRDac.cmdSelect.CommandText = strNewSelect & strOrderBy
            ' The Baby view adds a second statement listing the candidates' test results. The fill
            ' can therefore return a second table, which is added at the end.
            If intSelectFieldsViewID = MergeViews.Baby Then

                mdsReal.MRDac.cmdSelect.CommandText &= " select isnull(UsedMethod+' ','') as field_name, isnull(TestType+' ','') + ISNULL(TestResult+' ','')" _
                     & " + replace(CONVERT(varchar(20),isnull(TestDate,'')),' 12:00AM','') as field_value, dbo.vwBabyMCRs.ID as baby_id" _
                     & " from dbo.vwBabyMCRs" _
                     & " INNER JOIN " & MergeDatabaseName & "..match_candidate on dbo.vwBabyMCRs.id = candidate_id1 where Object_ID='" _
                     & drwMergeRow(strFirstKeyName).ToString.Replace("'", "''") _
                     & "' and " & MergeDatabaseName & "..match_candidate.batch_id = '" & mBatch.GetBatchID.ToString _
                     & "' and testdate!='1/1/1900' order by UsedMethod "

            End If
            Try
                mdsReal.Fill(htDDLParameters, TemporaryCandidateTableName)
                ' The clone copies only the schema. ddl_preview is an ordinary column in the clone
                ' but a computed column on the fetched table, so each copied row takes the
                ' computed text as a fixed value.
                dtReturn = mdsReal.Tables(TemporaryCandidateTableName).Clone
                Dim dcDefault As New DataColumn("ddl_preview", Type.GetType("System.String"), "")
                dtReturn.Columns.Add(dcDefault)
                Dim dcDefault2 As New DataColumn("ddl_preview", Type.GetType("System.String"), strSelect)
                mdsReal.Tables(TemporaryCandidateTableName).Columns.Add(dcDefault2)

                ' Only the first candidate is checked. An empty result marks it deleted so the
                ' update below removes it.
                If mdsReal.Tables(TemporaryCandidateTableName).Rows.Count <> 0 Then
                    Dim row As DataRow
                    For intCounter = 0 To mdsReal.Tables(TemporaryCandidateTableName).Rows.Count - 1
                        row = dtReturn.NewRow
                        CopyDataRow(mdsReal.Tables(TemporaryCandidateTableName).Rows(intCounter), row, mdsReal.Tables(TemporaryCandidateTableName).Columns.Count)
                        row.Item("ddl_preview") = mdsReal.Tables(TemporaryCandidateTableName).Rows(intCounter).Item("ddl_preview")
                        dtReturn.Rows.Add(row)
                    Next

                Else
                    strMessage &= "Problem loading for candidate:" & ks.GetQueryString(False, strQuestion) & "."
                    drwMatches(intCounter).Delete()
                    intMissingCandidateCount += 1
                End If
                mdsReal.Tables(TemporaryCandidateTableName).Clear()

            Catch expSQL As SqlClient.SqlException
                ' SQL errors carrying the unknown-code flag are ignored silently. In either case
                ' the method still returns True, and the result table may be empty.
                If InStr(expSQL.Message.ToLower, UnknownCodeExceptionMessageFlag, CompareMethod.Text) > 0 Then
                Else
                    LogMergeError("Cannot get Saved Candidate Rows (sqlx):", 0, expSQL.Message & " sql=" & strNewSelect)
                End If
            Catch exGeneral As Exception
                LogMergeError("Get Saved Candidate Rows:", 0, exGeneral.Message & " sql=" & strNewSelect)
            End Try

            ' Saves candidate deletions under the current user's name.
            If mdsManualMergeCurrentCandidates.HasChanges Then
                mdsManualMergeCurrentCandidates.UpdateMatch_Candidate(mstrCurrentUserName, MergeConnectionTimeout)
            End If
        Catch ex As Exception
            strMessage &= ex.Message
            Return False
        End Try

        ' dtReturn is created before the Try, so it is always added, possibly as an empty unnamed
        ' table if the fill failed.
        If Not dtReturn Is Nothing Then
            mdsManualMergeCurrentCandidates.Tables.Add(dtReturn)
            If mdsReal.Tables.Count = 2 Then
                mdsManualMergeCurrentCandidates.Tables.Add(mdsReal.Tables(1).Copy)
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Copies up to three candidate IDs into the key positions. ID1 is always set, while null
    ''' second and third IDs leave the values taken from the merge row in place.
    ''' </summary>
    Private Sub SetKeySetFromMatchCandidateRow(ByRef ks As HTKeySet, ByRef mcr As dsHT4Merge.Match_CandidateRow)

        ks.Item(0) = mcr.Candidate_ID1
        If ks.KeyCount > 1 AndAlso mcr.IsCandidate_ID2Null = False Then

            ks.Item(1) = mcr.Candidate_ID2
        End If
        If ks.KeyCount > 2 AndAlso mcr.IsCandidate_ID3Null = False Then
            ks.Item(2) = mcr.Candidate_ID3
        End If

    End Sub

End Class
