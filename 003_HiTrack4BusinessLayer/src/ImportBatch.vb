Imports HiTrack_4.BusinessLayer.DataAccess

''' <summary>
''' Wraps the Import_Batch rows loaded for a facility, or a single new batch. gidCurrentBatch
''' and intBatchRow track the current batch, and -1 means there is none.
''' </summary>
Public Class ImportBatch

    '-- Listing of the batches available that match the criteria supplied
    '-   Note: as data status progresses, batches may disappear from the
    '-         list of available batches.
    Private dsIB As ImportBatchDataSet

    '-- ID of current batch, if any.  If Nothing, then there is no current batch.
    Private gidCurrentBatch As System.Guid

    '-- Index of the current batch if there is one
    Private intBatchRow As Short

    Public Sub New(ByVal strConnect As String, ByVal current_user_name As String, ByVal db_timeout As Short)
        dsIB = New ImportBatchDataSet(strConnect)
        dsIB.SetSessionVariables(current_user_name, db_timeout)
        ' Nothing assigned to a Guid gives Guid.Empty, the same "no batch" value that Load
        ' uses.
        gidCurrentBatch = Nothing
        intBatchRow = -1
    End Sub

    ''' <summary>
    ''' Any exception from Load is swallowed and reported as False. Load itself otherwise always
    ''' returns True.
    ''' </summary>
    Public Function LoadBatch(ByVal gidExistingBatchID As System.Guid, ByVal gidFacility_id As System.Guid, ByVal OldestDate As Date, ByVal blnLoadCounts As Boolean) As Boolean
        Try
            Return Load(gidFacility_id, OldestDate, blnLoadCounts, gidExistingBatchID)
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public ReadOnly Property System_Person_Association_Method() As Merger.System_User_Person_Association_Method
        Get
            If intBatchRow > -1 Then
                Dim row As dsImportBatch.Import_BatchRow
                row = CType(dsIB.Import_Batch.Rows(intBatchRow), dsImportBatch.Import_BatchRow)
                ' A null association method and having no current batch both give
                ' None_Data_Syncd.
                If row.Isassociation_methodNull Then Return Merger.System_User_Person_Association_Method.None_Data_Syncd
                Return CType(row.association_method, Merger.System_User_Person_Association_Method)
            Else
                Return Merger.System_User_Person_Association_Method.None_Data_Syncd
            End If
        End Get
    End Property

    ''' <summary>
    ''' Creates a batch row and saves it to the database immediately, so GetBatchID is valid as
    ''' soon as construction ends.
    ''' </summary>
    Public Sub New(ByVal strConnect As String, ByVal gidFacilityID As System.Guid, ByVal intDataSourceID As Integer, ByVal intMergeLevel As Integer, ByVal strSource_File As String, ByVal current_user_name As String, ByVal db_timeout As Short, _
        Optional ByVal sut_association As Merger.System_User_Person_Association_Method = Merger.System_User_Person_Association_Method.None_Data_Syncd)
        Me.New(strConnect, current_user_name, db_timeout)

        Dim newBatchRow As dsImportBatch.Import_BatchRow
        Dim intCharPos As Integer

        newBatchRow = dsIB.Import_Batch.NewImport_BatchRow
        gidCurrentBatch = dsIB.GetNewID
        newBatchRow.id = gidCurrentBatch
        newBatchRow.batch_status = Merger.BatchStatus.Imported '(90)
        newBatchRow.data_source_id = intDataSourceID
        newBatchRow.facility_id = gidFacilityID
        newBatchRow.start_datetime = Now()
        newBatchRow.uses_merge_level = intMergeLevel
        newBatchRow.association_method = sut_association

        If strSource_File <> String.Empty Then
            ' Cuts source_file at the first "password", ignoring case. For example,
            ' "a.etf4;Password=x" is stored as "a.etf4;". An empty name leaves the column
            ' unset.
            intCharPos = strSource_File.ToLower.IndexOf("password")
            If intCharPos < 0 Then
                newBatchRow.source_file = strSource_File
            Else
                newBatchRow.source_file = strSource_File.Substring(0, intCharPos)
            End If

        End If
        dsIB.Import_Batch.Rows.Add(newBatchRow)
        SaveChanges()

        ' The new row is the only row in the table, so its index is 0.
        intBatchRow = 0
    End Sub

    Public Function GetBatchID() As System.Guid
        '-- This function returns the value of the current batch id.
        Return gidCurrentBatch
    End Function

    ''' <summary>Returns the merge level for the current batch</summary>
    Private Function MergeLevel() As Merger.MergeLevel
        '-- Search for the current batch in the loaded dataset:
        Dim ibRow As dsImportBatch.Import_BatchRow

        ' A batch that is not loaded is treated as ManualMatching.
        ibRow = dsIB.Import_Batch.FindByid(gidCurrentBatch)
        If ibRow Is Nothing Then
            Return Merger.MergeLevel.ManualMatching
        End If

        Return ibRow.uses_merge_level
    End Function

    '-- Call this function to determine if the merge type can be revisited.
    Public ReadOnly Property IsXMLBatch() As Boolean
        Get
            '-- Search for the current batch in the loaded dataset:
            Dim ibRow As dsImportBatch.Import_BatchRow

            ibRow = dsIB.Import_Batch.FindByid(gidCurrentBatch)
            ' A batch that is not loaded counts as XML. Otherwise ".XML" anywhere in
            ' source_file, ignoring case, makes it XML.
            If ibRow Is Nothing Then
                Return True
            End If

            If Not ibRow.Issource_fileNull AndAlso ibRow.source_file.ToUpper.Contains(".XML") Then Return True

            Return False
        End Get
    End Property

    '-- Calling this function sets the current batch as complete.
    Public Function FinishWorkOnBatch(ByVal gidBatchID As System.Guid, ByVal bs As Merger.BatchStatus, ByVal intErrorCount As Long, ByVal intWarningCount As Long, ByVal gidFacilityID As System.Guid, Optional ByVal sut_associate As Merger.System_User_Person_Association_Method = Merger.System_User_Person_Association_Method.None_Data_Syncd) As Boolean
        '-- Search for the current batch in the loaded dataset:
        Dim ibRow As dsImportBatch.Import_BatchRow

        ' Works on any batch id that is loaded into dsIB, not only the current one. An id that
        ' is not loaded returns False and nothing is saved.
        ibRow = dsIB.Import_Batch.FindByid(gidBatchID)
        If ibRow Is Nothing Then
            Return False
        End If

        '-- If it's complete, then we should set the stop data time, and the status:
        ibRow.facility_id = gidFacilityID
        ibRow.batch_status = bs
        ibRow.stop_datetime = Now()
        ibRow.error_count = intErrorCount
        ibRow.warning_count = intWarningCount
        ibRow.association_method = sut_associate

        Return SaveChanges()
    End Function

    Public Function DeleteBatch() As Boolean
        Dim ibRow As dsImportBatch.Import_BatchRow

        ibRow = dsIB.Import_Batch.FindByid(gidCurrentBatch)
        If ibRow Is Nothing Then
            Return True
        End If

        ' Delete only marks the row. SaveChanges sends the delete to the database.
        ibRow.Delete()

        Return SaveChanges()
    End Function

    ''' <summary>
    ''' Returns True whenever it does not throw. Update failures reach the caller as exceptions.
    ''' </summary>
    Public Function SaveChanges() As Boolean
        If dsIB.HasChanges Then
            dsIB.Update("Import_Batch")
        End If

        Return True
    End Function

    Public Function GetFacilityBatches(ByVal gidFacilityId As System.Guid, ByVal OldestDate As Date, ByVal blnLoadCounts As Boolean) As DataSet
        If dsIB.HasChanges Then
            If Not SaveChanges() Then
                '-- Let me know immediately if something is wrong!
                Return Nothing
            End If
        End If

        Load(gidFacilityId, OldestDate, blnLoadCounts, System.Guid.Empty)

        Return dsIB
    End Function
    Private Function Load(ByVal gidFacilityId As System.Guid, ByVal OldestDate As Date, ByVal blnLoadCounts As Boolean, ByVal gidOptionalBatchID As System.Guid) As Boolean
        Dim params As Hashtable

        ' Clear discards unsaved rows. GetFacilityBatches saves first, but LoadBatch does not.
        dsIB.Clear()
        params = New Hashtable
        If Not gidOptionalBatchID.Equals(System.Guid.Empty) Then
            params.Add("batch_id", gidOptionalBatchID)
        Else
            ' DBNull is passed when no batch id is given, instead of leaving the key out.
            params.Add("batch_id", DBNull.Value)
        End If
        params.Add("facility_id", gidFacilityId)
        params.Add("oldest_startdate", OldestDate)
        If blnLoadCounts Then
            params.Add("loadcounts", "Y")
        End If

        dsIB.Fill(params, "Import_Batch")

        If dsIB.Import_Batch.Rows.Count > 0 Then
            ' After a load, the first row returned becomes the current batch.
            Me.gidCurrentBatch = dsIB.Import_Batch.Rows(0).Item("id")
            intBatchRow = 0
        Else
            gidCurrentBatch = Guid.Empty
            intBatchRow = -1
        End If

        '-- Add Facility info:
        AddFacilityInfo()

        Return True
    End Function

    Private Sub AddFacilityInfo()
        '-- Assume that we've already loaded the batches, so to get the facilities
        '-  names I just need to load the facilities.
        Dim dr As DataRow
        Dim dt As DataTable
        Dim intFacIndex As Short
        Dim drFacility() As DataRow
        Dim s, t, r As Short

        ' These columns are added only on the first load. Clear keeps the schema, so later
        ' loads reuse them.
        If Not dsIB.Import_Batch.Columns.Contains("facility_name") Then
            dsIB.Import_Batch.Columns.Add("facility_name", GetType(String))
            dsIB.Import_Batch.Columns.Add("protocol_id", GetType(Guid))
        End If

        ' Facility rows come in a table named after the first table plus "1", for example
        ' "Import_Batch1", which is how a data adapter names a second result set.
        If dsIB.Tables.Count > 0 AndAlso dsIB.Tables.Contains(dsIB.Tables(0).TableName & "1") Then
            dt = dsIB.Tables(dsIB.Tables(0).TableName & "1")
            For s = 0 To dt.Rows.Count - 1 Step 1
                dr = dt.Rows(s)

                ' Every batch of that facility receives the facility's name and protocol.
                drFacility = dsIB.Import_Batch.Select("facility_id = '" & Convert.ToString(dr("facility_id")) & "'")
                For t = 0 To drFacility.Length - 1
                    drFacility(t).Item("facility_name") = dr.Item("party_name")
                    drFacility(t).Item("protocol_id") = dr.Item("protocol_id")
                Next
            Next
        End If

    End Sub
End Class
