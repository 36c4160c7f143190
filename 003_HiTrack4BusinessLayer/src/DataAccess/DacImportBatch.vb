' Sets up a SqlDataAdapter over Import_Batch rows through four stored procedures (select, create,
' update, delete), plus a standalone command that gets a new GUID from the database through an
' output parameter. All five commands share one SqlConnection created from the caller's connection
' string. The constructor registers the adapter in the inherited m_Adapters collection as
' "Import_Batch" and the GUID command in m_Commands as "cmdGetNextGuid", so other code reaches
' them by those keys. The create and update procedures take the row's id as input, so a new row
' needs its GUID before the adapter sends it.
Imports System.Data.SqlClient
Namespace DataAccess

    ''' <summary>
    ''' The constructor is the only member; it builds the adapter and the extra command and hands
    ''' both to the inherited collections.
    ''' </summary>
    Public Class DacImportBatch
        Inherits DataAccessor

        ''' <summary>
        ''' Created with the connection string already in its constructor, before any command is
        ''' bound to it, and shared by all five commands.
        ''' </summary>
        Friend WithEvents SqlConnection2 As System.Data.SqlClient.SqlConnection
        Friend WithEvents daBatch As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents cmdBatchList As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdBatchCreate As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdBatchUpdate As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdBatchDelete As System.Data.SqlClient.SqlCommand

#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' Commands are created first and then configured one by one; the connection exists before
        ''' any Connection assignment, so none of them is bound to Nothing.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()

            Me.daBatch = New System.Data.SqlClient.SqlDataAdapter()
            Me.cmdBatchList = New System.Data.SqlClient.SqlCommand()
            Me.cmdBatchCreate = New System.Data.SqlClient.SqlCommand()
            Me.cmdBatchUpdate = New System.Data.SqlClient.SqlCommand()
            Me.cmdBatchDelete = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection2 = New System.Data.SqlClient.SqlConnection(ConnectionString)
            '
            'daBatch
            '
            Me.daBatch.DeleteCommand = Me.cmdBatchDelete
            Me.daBatch.InsertCommand = Me.cmdBatchCreate
            Me.daBatch.SelectCommand = Me.cmdBatchList
            ' Maps twelve columns, including uses_merge_level and pending_rows, which no create or
            ' update parameter refers to; Fill reads those two columns, but Update never writes
            ' them back.
            Me.daBatch.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Import_Batch", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("data_source_id", "data_source_id"), New System.Data.Common.DataColumnMapping("start_datetime", "start_datetime"), New System.Data.Common.DataColumnMapping("stop_datetime", "stop_datetime"), New System.Data.Common.DataColumnMapping("error_count", "error_count"), New System.Data.Common.DataColumnMapping("warning_count", "warning_count"), New System.Data.Common.DataColumnMapping("batch_status", "batch_status"), New System.Data.Common.DataColumnMapping("uses_merge_level", "uses_merge_level"), New System.Data.Common.DataColumnMapping("pending_rows", "pending_rows"), New System.Data.Common.DataColumnMapping("source_file", "source_file"), New System.Data.Common.DataColumnMapping("association_method", "association_method")})})
            Me.daBatch.UpdateCommand = Me.cmdBatchUpdate
            '
            'cmdBatchList
            '
            Me.cmdBatchList.CommandText = "[procBatchSelect]"
            Me.cmdBatchList.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdBatchList.Connection = Me.SqlConnection2
            ' Receives the procedure's RETURN status once it has run; nothing in this class reads
            ' it.
            Me.cmdBatchList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The adapter applies source columns only when running Update commands, not for Fill,
            ' so this parameter and @batch_id, like @oldest_startdate and @loadcounts, must have
            ' their Value set by the caller before Fill.
            Me.cmdBatchList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            Me.cmdBatchList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@oldest_startdate", System.Data.SqlDbType.DateTime, 8))
            Me.cmdBatchList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            ' Declared as a single Char, so any value the caller supplies is sent as one
            ' character.
            Me.cmdBatchList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@loadcounts", System.Data.SqlDbType.Char, 1))
            '
            'cmdBatchCreate
            '
            Me.cmdBatchCreate.CommandText = "[procBatchCreate]"
            Me.cmdBatchCreate.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdBatchCreate.Connection = Me.SqlConnection2
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The row's id goes in as input and is not produced by the procedure, so the GUID must
            ' already be in the row when Update reaches it; cmdGetNextGuid returns one from the
            ' database.
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@data_source_id", System.Data.SqlDbType.Int, 4, "data_source_id"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_datetime", System.Data.SqlDbType.DateTime, 8, "start_datetime"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stop_datetime", System.Data.SqlDbType.DateTime, 8, "stop_datetime"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@error_count", System.Data.SqlDbType.Int, 4, "error_count"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warning_count", System.Data.SqlDbType.Int, 4, "warning_count"))
            ' TinyInt columns take only values from 0 to 255; the same holds for
            ' association_method.
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_status", System.Data.SqlDbType.TinyInt, 1, "batch_status"))
            ' Sent as non-Unicode VarChar with a declared size of 1024.
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_file", System.Data.SqlDbType.VarChar, 1024, "source_file"))
            Me.cmdBatchCreate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@association_method", System.Data.SqlDbType.TinyInt, 1, "association_method"))
            '
            'cmdBatchUpdate
            '
            Me.cmdBatchUpdate.CommandText = "[procBatchUpdate]"
            Me.cmdBatchUpdate.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdBatchUpdate.Connection = Me.SqlConnection2
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @id carries the row's Current id while @Original_id further down carries the id as
            ' loaded, so the procedure can find the stored row even if the id was edited in
            ' memory.
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@data_source_id", System.Data.SqlDbType.Int, 4, "data_source_id"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_datetime", System.Data.SqlDbType.DateTime, 8, "start_datetime"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stop_datetime", System.Data.SqlDbType.DateTime, 8, "stop_datetime"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@error_count", System.Data.SqlDbType.Int, 4, "error_count"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warning_count", System.Data.SqlDbType.Int, 4, "warning_count"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_status", System.Data.SqlDbType.TinyInt, 1, "batch_status"))
            ' Sits between batch_status and source_file; with CommandType.StoredProcedure
            ' SqlClient passes parameters by name, so this order need not match the procedure's
            ' declared order.
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_file", System.Data.SqlDbType.VarChar, 1024, "source_file"))
            Me.cmdBatchUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@association_method", System.Data.SqlDbType.TinyInt, 1, "association_method"))
            '
            'cmdBatchDelete
            '
            Me.cmdBatchDelete.CommandText = "[procBatchDelete]"
            Me.cmdBatchDelete.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdBatchDelete.Connection = Me.SqlConnection2
            Me.cmdBatchDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete sends only the Original id, the one version a row marked Deleted still has.
            Me.cmdBatchDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            '
            '
            ' cmdGetNextGuid
            '
            cmdGetNextGuid = New SqlClient.SqlCommand
            ' Unlike the adapter's procedures, this name is qualified with the dbo schema.
            cmdGetNextGuid.CommandText = "dbo.[procGetNextGuid]"
            cmdGetNextGuid.CommandType = CommandType.StoredProcedure
            cmdGetNextGuid.Connection = Me.SqlConnection2
            cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, _
                                                                                 System.Data.ParameterDirection.ReturnValue, False, _
                                                                                 CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Output direction: Parameters("@NextID").Value holds the new GUID only after the
            ' command has executed. The command belongs to no adapter, so the caller must open
            ' SqlConnection2 before executing it.
            cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.UniqueIdentifier, 16, _
                                                                     System.Data.ParameterDirection.Output, False, _
                                                                     CType(0, Byte), CType(0, Byte), _
                                                                     "", System.Data.DataRowVersion.Current, Nothing))

            '
            ' Add Adapters to Global Collection
            '
            m_Adapters.Add("Import_Batch", daBatch)

            '
            ' Add Commands to Global Collection
            '
            m_Commands.Add("cmdGetNextGuid", cmdGetNextGuid)

        End Sub

        ''' <summary>
        ''' Declared below the constructor that assigns it; Visual Basic members are visible
        ''' throughout the class, so its placement does not matter.
        ''' </summary>
        Protected WithEvents cmdGetNextGuid As System.Data.SqlClient.SqlCommand
#End Region


    End Class

End Namespace
