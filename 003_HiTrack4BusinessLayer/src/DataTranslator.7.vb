' Brings data into the merge database. ImportHT4Data reads an encrypted transfer file or a plain
' XML file into an HT4MergeDataSet, and IsMergePossibleFromHT4MergeDataSet uses MergeTypeChecker
' to resolve the file's facility and check that the user may import for it. It then opens an
' ImportBatch and saves every row under that batch id. IsMergePossibleFromHT35 does the same
' facility check for older files from the file name alone, and CreateImportedRowForExistingBaby
' puts an existing baby back through the merger in a batch of its own. The HT35 helpers page the
' source baby table by hitrack_id, sharing cnnSource and mlngLastHT35ID.
Imports HiTrack_4.BusinessLayer.Exceptions
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess
Imports Ionic.Zip

Partial Public Class DataTranslator

    ''' <summary>
    ''' Runs procCreateConversionSource and reads the data source id and facility back from its two
    ''' InputOutput parameters; the scalar result is ignored. Any failure is logged and returns
    ''' False, and the ByRef arguments are then not to be relied on.
    ''' </summary>
    Public Function GetConversionSource(ByVal HTuserID As System.Guid, ByVal ConversionType As Short, ByRef intDataSourceID As Integer, ByRef gidConversionFacility As Guid) As Boolean
        Dim cnn As New SqlConnection(mstrConnect)
        Dim cmd As New SqlCommand("procCreateConversionSource", cnn)

        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.Add(New SqlParameter("@conversion_type", ConversionType)).Direction = ParameterDirection.Input
        cmd.Parameters.Add(New SqlParameter("@htuser_id", HTuserID)).Direction = ParameterDirection.Input
        ' The user name sent is this fixed literal, not the current user.
        cmd.Parameters.Add(New SqlParameter("@user_name", "35_conv")).Direction = ParameterDirection.Input
        cmd.Parameters.Add(New SqlParameter("@data_source_id", SqlDbType.Int)).Direction = ParameterDirection.InputOutput
        cmd.Parameters.Add(New SqlParameter("@conversion_facility", SqlDbType.UniqueIdentifier)).Direction = ParameterDirection.InputOutput

        Try
            If cnn.State = ConnectionState.Closed Then cnn.Open()
            cmd.ExecuteScalar()
            intDataSourceID = CInt(cmd.Parameters("@data_source_id").Value)
            gidConversionFacility = cmd.Parameters("@conversion_facility").Value

            GetConversionSource = True
        Catch e As Exception
            LogTranslationError("Could not create conversion source:" & e.Message)
            GetConversionSource = False
        Finally
            ' Command and connection are disposed whether or not the procedure succeeded.
            cmd.Dispose()
            cnn.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when dsDestination has no table of that name.
    ''' </summary>
    Private Function DestinationTable(ByVal table_name As String) As DataTable
        Return dsDestination.Tables(table_name)
    End Function

#Region " Public Interface "

#Region " XML Import Methods "

    ''' <summary>
    ''' Only valid during a merge.  Import is done by HT4/XML file, currentfile is full merge file.
    ''' </summary>
    ''' <param name="currentfile"></param>
    ''' <param name="merge_source"></param>
    ''' <param name="merge_level"></param>
    ''' <param name="preview_only"></param>
    ''' <param name="facility_group_merging"></param>
    ''' <param name="merge_temp_path"></param>
    ''' <returns>Batch id for merge</returns>
    ''' <remarks></remarks>
    Public Function ImportHT4Data(ByVal currentfile As String, ByVal merge_source As Integer, ByVal merge_level As Short, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, _
        ByVal current_user_id As System.Guid, ByVal application_root_path As String, ByVal merge_temp_path As String, ByRef facility_for_file As Guid, ByRef SettingsRef As Settings, ByRef facility_protocol_id As Guid) As Guid

        Dim newbatch As ImportBatch
        Dim gidBatchID As System.Guid
        Dim dsHT4Data As HT4MergeDataSet
        ' Any decrypt or read failure, including row errors collected by ExtractDataSetFromFile,
        ' is rethrown as IllegalParameterException with the original text under Details.
        Try
            dsHT4Data = ExtractDataSetFromFile(currentfile, SettingsRef, application_root_path, preview_only, merge_temp_path)
        Catch ex As Exception
            Throw New IllegalParameterException("Invalid file format." & System.Environment.NewLine & _
                    "Details: " & ex.Message)
        End Try

        Dim error_message As String = ""
        ' facility_for_file goes in as the current facility, which is used when the file names no
        ' exporting facility. It comes back as the facility resolved in the database, or as
        ' Guid.Empty when the merge is refused, with error_message giving the reason. A message
        ' that comes with a non-empty facility is only a notice and is dropped here.
        facility_for_file = IsMergePossibleFromHT4MergeDataSet(dsHT4Data, error_message, preview_only, facility_group_merging, current_user_id, facility_for_file, facility_protocol_id)
        If facility_for_file.Equals(System.Guid.Empty) Then
            Throw New IllegalParameterException(error_message)
        End If

        ' With no application root path, the batch records the merge temp path as its source file
        ' instead of the path passed in.
        If application_root_path = "" AndAlso merge_temp_path <> "" Then currentfile = merge_temp_path

        ' The ImportBatch constructor saves its new batch row at once, so the batch exists before
        ' any data row carries its id.
        newbatch = New ImportBatch(mstrConnectMergeDB, facility_for_file, merge_source, merge_level, currentfile, mstrCurrentUser, mintDBTimeout)
        gidBatchID = newbatch.GetBatchID
        Dim params As New Hashtable
        params.Add("batch_id", gidBatchID)
        ' A transfer file's rows carry no merge status: they go in as imported, for the merger to take.
        For Each t As DataTable In dsHT4Data.Tables
            If t.Columns.Contains("merge_status") Then
                For Each r As DataRow In t.Select("merge_status IS NULL")
                    r("merge_status") = Merger.MergeRowStatus.Imported
                Next
            End If
        Next
        ' Every table is written with batch_id set to the new batch. For example, a file whose
        ' Baby rows all lack merge_status is stored with all of them marked Imported under this
        ' batch.
        dsHT4Data.UpdateWithParams(params)

        Return gidBatchID
    End Function

    ''' <summary>
    ''' Chooses the reader by name: a path containing .ETF4 beyond its second character is decrypted
    ''' by HTCrypto, and anything else is read as plain XML.
    ''' </summary>
    Private Function ExtractDataSetFromFile(ByVal currentfile As String, ByRef SettingsRef As Settings, ByVal app_path As String, ByVal PreviewDataOnly As Boolean, ByVal merge_temp_path As String) As HT4MergeDataSet
        Dim dsHTdata As HT4MergeDataSet = Nothing
        Dim row_errors As String = ""
        If (currentfile.ToUpper.IndexOf(".ETF4") > 1) Then
            Dim crypto As New HiTrack_4.BusinessLayer.HTCrypto(mstrConnect, app_path, SettingsRef)
            Dim FileName As String = GetFileNameFromPath(currentfile)

            ' Decryption gets twice the usual command timeout, and its last argument is True only
            ' for a real merge, not a preview.
            dsHTdata = crypto.DecryptHT4TransferFile(merge_temp_path, currentfile, mstrConnectMergeDB, mintDBTimeout * 2, (PreviewDataOnly = False))
        Else
            ' Plain XML is read into a merge-state dataset with ten times the usual timeout.
            ' IgnoreSchema keeps the dataset's typed schema and ignores any inline schema in the
            ' file.
            dsHTdata = New HT4MergeDataSet(mstrConnectMergeDB, HT4MergeDataSet.State.Merge, mintDBTimeout * 10)
            Try
                dsHTdata.ReadXml(currentfile, XmlReadMode.IgnoreSchema)
            Catch ex As Exception
                ' A constraint failure is reported through the rows' own error text when there is
                ' any, and otherwise through the exception message.
                row_errors = GetRowErrorsForConstraintException(dsHTdata)
                If row_errors = "" Then
                    row_errors = ex.Message
                End If
                Throw New Exceptions.DataException(row_errors)
            End Try

        End If
        Return dsHTdata
    End Function

    ''' <summary>
    ''' Returns the facility to merge into for an older-format file, found by the Advanced ID taken
    ''' from the file name, or Guid.Empty with a message when the file is not permitted.
    ''' </summary>
    Public Function IsMergePossibleFromHT35(ByVal strETFFileName As String, ByRef message As String, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, ByVal current_user_id As System.Guid, ByRef protocol_id As Guid) As System.Guid
        'If a import file from a 3.5 system, the name will be
        'machinename-FacilityID-hh-mm-dd-MM-yyyy.ETF where FacilityID=HiTrack_ID

        Dim FacilityHiTrackID As String = ""
        Dim file_facility_id As Guid = Guid.Empty
        FacilityHiTrackID = strETFFileName.Substring(strETFFileName.LastIndexOf("\") + 3, 3)

        ' The checker is built with Guid.Empty as its current facility, so a facility that is
        ' found is permitted only through the user's facility assignments.
        Dim CheckForMerge As New MergeTypeChecker(mstrConnect, file_facility_id, current_user_id)
        ' file_facility_id is filled ByRef with the facility whose Advanced ID matches, and
        ' protocol_id with that facility's first protocol when it has one.
        Dim merge_type As MergeTypeChecker.HT4_MERGE_TYPE = CheckForMerge.CheckForMergeType(FacilityHiTrackID, file_facility_id, protocol_id)

        Dim permitted As Boolean = _
            (merge_type = MergeTypeChecker.HT4_MERGE_TYPE.CURRENT_FACILITY_MERGE) OrElse _
            (merge_type = MergeTypeChecker.HT4_MERGE_TYPE.NON_CURRENT_FACILITY_MERGE)
        If permitted = False Then
            message = "HI*TRACK cannot import data from this file.  Current user does not have access rights to import from this facility."
        Else
            If merge_type = MergeTypeChecker.HT4_MERGE_TYPE.NON_CURRENT_FACILITY_MERGE Then
                If facility_group_merging = False Then
                    'We test at a later point to see if the destination facility in the current system matches
                    message = "HI*TRACK is importing data for the facility specified by this file."
                End If
            ElseIf merge_type = MergeTypeChecker.HT4_MERGE_TYPE.FACILITY_NOT_FOUND Then
                permitted = False
                If preview_only Then
                    message = "HI*TRACK cannot find the facility associated with this data transfer.  " & _
                        "Data Preview Mode is only allowed for facilities that already exist in the database." & System.Environment.NewLine & _
                        "To merge this file you must disable the Data Preview Mode option."
                Else
                    message = "Could not merge for " & FacilityHiTrackID & ". " & _
                        "HI*TRACK cannot find the facility associated with this data transfer.  " & _
                        "or " & _
                        "HI*TRACK cannot import data from this file.  Current user does not have access rights to import from this facility."
                End If
            Else
                'no other conditions should have returned.
            End If
        End If

        If permitted Then
            Return file_facility_id
        Else
            Return Guid.Empty
        End If
    End Function

    ''' <summary>
    ''' Reads the exporting facility from the file, resolves it against the database and returns the
    ''' facility to merge into, or Guid.Empty. message collects the reason for a refusal, or a
    ''' notice when importing for another facility.
    ''' </summary>
    Private Function IsMergePossibleFromHT4MergeDataSet(ByRef contents As HT4MergeDataSet, ByRef message As String, ByVal preview_only As Boolean, ByVal facility_group_merging As Boolean, ByVal current_user_id As Guid, ByVal current_facility_id As Guid, ByRef current_protocol_id As Guid) As System.Guid
        Const F_invalid_file_message As String = "The file specified is not a HT4 compatible file."
        Const F_unknown_facility_name As String = "(current facility)"
        Dim facility_name As String = F_unknown_facility_name
        Dim file_facility_id As System.Guid
        Dim permitted As Boolean
        Dim facility_returned As Guid
        Dim CheckForMerge As MergeTypeChecker
        Dim merge_type As MergeTypeChecker.HT4_MERGE_TYPE
        Dim dt As DataTable
        Dim dr As DataRow
        message = ""

        Try
            ' A missing Exporting_Facility table means the file is not an HT4 file. An empty or
            ' blank id in that table falls back to current_facility_id.
            If Not contents.Tables("Exporting_Facility") Is Nothing Then
                If contents.Exporting_Facility.Rows.Count > 0 AndAlso _
                        Not contents.Exporting_Facility.Rows(0).IsNull("id") AndAlso _
                        contents.Exporting_Facility.Rows(0)("id").ToString <> "" Then
                    file_facility_id = New Guid(contents.Exporting_Facility.Rows(0)("id").ToString)
                    dt = contents.Tables("Facility")
                    If Not dt Is Nothing Then
                        ' The file's own Facility table supplies the name used for the fallback
                        ' lookup by name. An id not listed there gives a placeholder name
                        ' containing the id, and with no Facility table the name stays "(current
                        ' facility)".
                        If dt.Select("id='" & file_facility_id.ToString & "'").Length > 0 Then
                            dr = dt.Select("id='" & file_facility_id.ToString & "'")(0)
                            facility_name = NonNullDataItemString(dr, "party_name")
                        Else
                            facility_name = "(unknown facility: " & file_facility_id.ToString & ")"
                        End If
                    End If
                Else
                    file_facility_id = current_facility_id
                End If
            Else
                message = F_invalid_file_message & System.Environment.NewLine & _
                    "Details: " & "Required Table Missing"
                Return Guid.Empty
            End If
        Catch ex As Exception
            message = F_invalid_file_message & System.Environment.NewLine & _
                "Details: " & ex.Message
            Return Guid.Empty
        End Try

        ' Emptiness is checked only after the tables, so a file without Exporting_Facility reports
        ' the missing table rather than no data.
        If contents.IsEmpty Then
            message = F_invalid_file_message & System.Environment.NewLine & _
                "Details: " & "No data detected."
            Return Guid.Empty
        End If

        ' The lookup tries the id, then an Advanced ID equal to it, then the facility name. For
        ' example, a file id G unknown to the database, but listed in the file's Facility table as
        ' North, resolves to the database facility named North, and that id replaces G.
        CheckForMerge = New MergeTypeChecker(mstrConnect, current_facility_id, current_user_id)
        facility_returned = Guid.Empty
        merge_type = CheckForMerge.CheckForMergeType(file_facility_id, facility_name, current_protocol_id, facility_returned)
        If Not facility_returned.Equals(Guid.Empty) Then
            file_facility_id = facility_returned
        End If

        ' Every result except USER_NO_ACCESS_RIGHTS passes here. FACILITY_NOT_FOUND is refused
        ' below, while NON_CURRENT_FACILITY_MERGE stays permitted and, without facility group
        ' merging, only adds a notice.
        permitted = (merge_type <> MergeTypeChecker.HT4_MERGE_TYPE.USER_NO_ACCESS_RIGHTS)
        If permitted = False Then
            message &= "HI*TRACK cannot import data from this file.  Current user does not have access rights to import from this facility."
        Else
            If merge_type = MergeTypeChecker.HT4_MERGE_TYPE.NON_CURRENT_FACILITY_MERGE Then
                If facility_group_merging = False Then
                    'We test at a later point to see if the destination facility in the current system matches
                    message &= "HI*TRACK is importing data for the facility specified by this file."
                End If
            ElseIf merge_type = MergeTypeChecker.HT4_MERGE_TYPE.FACILITY_NOT_FOUND Then
                permitted = False
                If preview_only Then
                    message &= "HI*TRACK cannot find the facility associated with this data transfer.  " & _
                        "Data Preview Mode is only allowed for facilities that already exist in the database." & System.Environment.NewLine & _
                        "To merge this file you must disable the Data Preview Mode option."
                Else
                    ' The message gives the file's id to enter as Advanced ID, which the alt_id
                    ' lookup in MergeTypeChecker matches on a later attempt.
                    message &= "HI*TRACK cannot find the facility associated with this data transfer.  " & _
                        """" & facility_name & """ must exist to allow merging from this file.  " & _
                        "Please correct the existing facility name or add it as a new facility with an Advanced ID of '" & file_facility_id.ToString & "'"
                End If
            Else
                'no other conditions should have returned.
            End If
        End If

        If permitted Then
            Return file_facility_id
        Else
            Return Guid.Empty
        End If
    End Function

#End Region 'XML Import

#End Region 'Public Interface

    ''' <summary>
    ''' Creates a batch (data source 0, merge level 50) holding a copy of an existing baby as an
    ''' imported row, plus a match candidate pointing at to_match, and returns that batch's id.
    ''' </summary>
    Public Function CreateImportedRowForExistingBaby(ByVal id As Guid, ByVal facility_id As Guid, ByVal to_match As Guid) As Guid
        Dim ibNewBatch As New ImportBatch(mstrConnectMergeDB, facility_id, 0, 50, "Record Combination", mstrCurrentUser, mintDBTimeout)
        ibNewBatch.SaveChanges()

        '-- Create an imported row
        Dim ds As New HT4MergeDataSet(mstrConnectMergeDB, HT4MergeDataSet.State.Merge, mintDBTimeout)
        Dim BabyRow As dsHT4Merge.BabyRow = ds.Baby.NewBabyRow
        ' The baby is read from the main database together with its medical ID number at its
        ' birthing facility, and the copy is written to the merge database. An unknown id raises
        ' IllegalParameterException.
        Dim adapCheck As New System.Data.SqlClient.SqlDataAdapter("select baby.*, IDNumber, person_assigned_medical_id_for_birth_at_facility.change_datetime as MEDID_change_datetime from baby left join person_assigned_medical_id_for_birth_at_facility on person_id = baby.id and facility_id = birthing_facility_id where id = '" & id.ToString & "'", mstrConnect)
        Dim CheckTable As New System.Data.DataSet
        adapCheck.Fill(CheckTable)
        Dim CheckRow As DataRow = Nothing
        If CheckTable.Tables(0).Rows.Count > 0 Then CheckRow = CheckTable.Tables(0).Rows(0)
        If (CheckRow Is Nothing) Then
            Throw New IllegalParameterException("No baby record found for:" & id.ToString)
        End If

        Dim matchtable As DataTable = CheckTable.Tables(0)
        Dim mappingcol As DataColumn

        ' Only columns present in both the query result and the merge Baby table are copied, so
        ' joined extras such as MEDID_change_datetime are dropped unless Baby has them.
        For Each mappingcol In CheckTable.Tables(0).Columns
            If ds.Baby.Columns.Contains(mappingcol.ColumnName) Then
                BabyRow.Item(mappingcol.ColumnName) = CheckRow.Item(mappingcol.ColumnName)
            End If
        Next


        BabyRow.visibility = 1
        ' This is the same status ImportHT4Data gives to file rows that have none.
        BabyRow.merge_status = Merger.MergeRowStatus.Imported
        ds.Baby.AddBabyRow(BabyRow)

        Dim MedID As dsHT4Merge.Person_Assigned_Medical_IDRow = ds.Person_Assigned_Medical_ID.NewPerson_Assigned_Medical_IDRow()

        ' A medical ID row is added only when the baby has an ID number. Its change time and user
        ' are fixed values, not the stored MEDID_change_datetime.
        If (CheckRow.IsNull("IDNumber") = False) Then
            MedID.merge_status = Merger.MergeRowStatus.Imported
            MedID.IDNumber = CStr(CheckRow.Item("IDNumber"))
            MedID.birth_id = id
            MedID.person_id = id
            MedID.facility_id = BabyRow.birthing_facility_id
            MedID.change_datetime = New DateTime(1900, 1, 2)
            MedID.change_user_id = "temp"
            ds.Person_Assigned_Medical_ID.AddPerson_Assigned_Medical_IDRow(MedID)
        End If

        ' The candidate ties the copied baby (Object_ID) to to_match in the Baby view under the
        ' new batch, with a fresh id taken from the merge database.
        Dim MatchCandidate As dsHT4Merge.Match_CandidateRow
        MatchCandidate = ds.Match_Candidate.NewMatch_CandidateRow()
        MatchCandidate.batch_id = ibNewBatch.GetBatchID
        MatchCandidate.Candidate_ID1 = to_match.ToString
        MatchCandidate.view_id = Merger.MergeViews.Baby
        MatchCandidate.human_clue = "Click Merge with Candidate"
        MatchCandidate.Object_ID = id
        MatchCandidate.id = BaseDataSet.GetNextGuid(mstrConnectMergeDB)
        ds.Match_Candidate.AddMatch_CandidateRow(MatchCandidate)
        Dim params As New Hashtable
        params.Add("batch_id", ibNewBatch.GetBatchID)
        params.Add("facility_id", facility_id)
        ' All new rows are saved with batch_id and facility_id supplied as parameters.
        ds.UpdateWithParams(params)

        Return ibNewBatch.GetBatchID

    End Function

    ''' <summary>
    ''' Builds the query for the next page of HT3.5 babies. For example, with a partition length of
    ''' 500 and mlngLastHT35ID of 1000, it selects the first 500 rows with hitrack_id above 1000, in
    ''' hitrack_id order.
    ''' </summary>
    Private Function NextHT35BabyTablePartitionSQL() As String
        Return "select top " & Baby_List_Partition_Length.ToString & " * from baby where hitrack_id> " & mlngLastHT35ID.ToString & " order by hitrack_id"
    End Function

    ''' <summary>
    ''' Returns the highest hitrack_id in that same page, read over the open cnnSource connection;
    ''' that value is the boundary the following page starts after.
    ''' </summary>
    Private Function NextHT35BabyTableID() As Long
        Dim cmd As New System.Data.OleDb.OleDbCommand("select max(baby.hitrack_id) from baby where baby.hitrack_id in (select top " & Baby_List_Partition_Length.ToString & " b.hitrack_id from baby b where b.hitrack_id>" & mlngLastHT35ID.ToString & " order by b.hitrack_id)")
        cmd.Connection = cnnSource
        Dim o As Object = cmd.ExecuteScalar
        cmd.Dispose()
        cmd = Nothing
        Return Convert.ToInt64(o)
    End Function

#Region " Events "

#End Region 'Events

End Class
