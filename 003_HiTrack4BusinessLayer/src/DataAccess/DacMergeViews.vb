' Sets up the SQL Server data access for merge views: five table adapters that load view
' definitions, dependencies, fields, SQL commands and per-view status counts, plus direct commands
' that update imported babies and write or read the error log. Every adapter and command runs on
' the single connection SqlConnection1, so they share its open or closed state. The constructor
' must run first, because it configures each adapter and registers it under its table name. The
' update and error-log methods open the connection if needed and close it again when they finish.
Imports HiTrack.Common.DataAccess

Namespace DataAccess
Public Class DacMergeViews
    Inherits DataAccessor


    ''' <summary>
    ''' Each adapter below fills one DataTable through the stored-procedure select command the
    ''' constructor assigns to it. The constructor also maps the provider's default result name
    ''' "Table" onto a named table.
    ''' </summary>
    Friend daMergeView As New SqlClient.SqlDataAdapter
    Friend daMergeViewDep As New SqlClient.SqlDataAdapter
    Friend daMergeViewFields As New SqlClient.SqlDataAdapter
    Friend daMergeCmds As New SqlClient.SqlDataAdapter
    Friend SqlSelectCommand1 As New SqlClient.SqlCommand
    Friend cmdDep As New SqlClient.SqlCommand
    Friend cmdFields As New SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by every command in this class, so a method that closes it also closes it for any
    ''' other member that was using it.
    ''' </summary>
    Friend SqlConnection1 As New SqlClient.SqlConnection
    Friend cmdMCs As New SqlClient.SqlCommand
    ''' <summary>
    ''' Declared without New, unlike its neighbours; the constructor creates this adapter and its
    ''' command before configuring them.
    ''' </summary>
    Friend daViewCounts As SqlClient.SqlDataAdapter
    Friend SqlSelectCommand1VC As SqlClient.SqlCommand
    ''' <summary>
    ''' Reused on every error-log insert, with its text and parameters rebuilt on each call, and
    ''' bound to SqlConnection1 in the constructor.
    ''' </summary>
    Friend cmdErrorMessage As New SqlClient.SqlCommand


    ''' <summary>
    ''' Binds every command to SqlConnection1, gives each adapter its stored procedure and column
    ''' mappings, and registers the adapters so the inherited m_Adapters collection can find them by
    ''' table name. The gidFacility argument is not read here.
    ''' </summary>
    Public Sub New(ByVal strConnect As String, ByVal gidFacility As Guid)
        MyBase.New()

        cmdErrorMessage.Connection = SqlConnection1
        cmdErrorMessage.CommandType = CommandType.Text

        daViewCounts = New SqlClient.SqlDataAdapter
        SqlSelectCommand1VC = New SqlClient.SqlCommand

        '
        'daMergeView
        '
        Me.daMergeView.SelectCommand = Me.SqlSelectCommand1
        ' Source and target column names are identical, so the mapping only renames the result
        ' table from "Table" to "Merge_View".
        Me.daMergeView.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Merge_View", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("view_name", "view_name"), New System.Data.Common.DataColumnMapping("min_threshold", "min_threshold"), New System.Data.Common.DataColumnMapping("high_conf_threshold", "high_conf_threshold"), New System.Data.Common.DataColumnMapping("view_sequence", "view_sequence"), New System.Data.Common.DataColumnMapping("is_end_view", "is_end_view"), New System.Data.Common.DataColumnMapping("primary_keys", "primary_keys"), New System.Data.Common.DataColumnMapping("MVDeps", "MVDeps"), New System.Data.Common.DataColumnMapping("mergedb_select_filter", "mergedb_select_filter"), New System.Data.Common.DataColumnMapping("base_table", "base_table"), New System.Data.Common.DataColumnMapping("alias_for", "alias_for")})})
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procMergeViewSelect]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'daMergeViewDep
        '
        Me.daMergeViewDep.SelectCommand = Me.cmdDep
        Me.daMergeViewDep.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Merge_View_Dependency", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("dependant_on_view", "dependant_on_view"), New System.Data.Common.DataColumnMapping("dep_order", "dep_order"), New System.Data.Common.DataColumnMapping("for_key", "for_key"), New System.Data.Common.DataColumnMapping("prim_key", "prim_key"), New System.Data.Common.DataColumnMapping("dep_type", "dep_type")})})
        '
        'cmdDep
        '
        Me.cmdDep.CommandText = "[procMergeViewDepSelect]"
        Me.cmdDep.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDep.Connection = Me.SqlConnection1
        Me.cmdDep.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'daMergeViewFields
        '
        Me.daMergeViewFields.SelectCommand = Me.cmdFields
        Me.daMergeViewFields.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Merge_View_Field", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("merge_field", "merge_field"), New System.Data.Common.DataColumnMapping("dest_field", "dest_field"), New System.Data.Common.DataColumnMapping("conv_function", "conv_function"), New System.Data.Common.DataColumnMapping("overwrite_option", "overwrite_option"), New System.Data.Common.DataColumnMapping("UI_usage", "UI_usage"), New System.Data.Common.DataColumnMapping("UI_sequence", "UI_sequence")})})
        '
        'cmdFields
        '
        Me.cmdFields.CommandText = "[procMergeViewFieldsSelect]"
        Me.cmdFields.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdFields.Connection = Me.SqlConnection1
        Me.cmdFields.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The caller must set @merge_level before filling, because it filters which field rows
        ' come back; the same holds for cmdMCs below.
        Me.cmdFields.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_level", System.Data.SqlDbType.Int, 4))
        '
        'daMergeCmds
        '
        Me.daMergeCmds.SelectCommand = Me.cmdMCs
        Me.daMergeCmds.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Merge_View_SQLCommand", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("command_text", "command_text"), New System.Data.Common.DataColumnMapping("command_type", "command_type"), New System.Data.Common.DataColumnMapping("command_order", "command_order"), New System.Data.Common.DataColumnMapping("fail_ok", "fail_ok"), New System.Data.Common.DataColumnMapping("real_command_text", "real_command_text")})})
        '
        'cmdMCs
        '
        Me.cmdMCs.CommandText = "[procMergeViewCommand]"
        Me.cmdMCs.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMCs.Connection = Me.SqlConnection1
        Me.cmdMCs.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMCs.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_level", System.Data.SqlDbType.Int, 4))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = strConnect
        '
        'daViewCounts
        '
        Me.daViewCounts.SelectCommand = Me.SqlSelectCommand1VC
        Me.daViewCounts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() { _
             New System.Data.Common.DataTableMapping("Table", "View_Status_Counts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("view_name", "view_name"), New System.Data.Common.DataColumnMapping("ms", "ms"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("batch_id", "batch_id"), New System.Data.Common.DataColumnMapping("c", "c")})})
        '
        'SqlSelectCommand1VC
        '
        Me.SqlSelectCommand1VC.CommandText = "[procViewStatusCounts]"
        Me.SqlSelectCommand1VC.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1VC.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1VC.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Both status-count parameters are left unset here and must be filled by the caller before
        ' daViewCounts runs.
        Me.SqlSelectCommand1VC.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand1VC.Parameters.Add(New System.Data.SqlClient.SqlParameter("@only_pending_counts", System.Data.SqlDbType.Char, 1))
        ' A CommandTimeout of 0 makes the client wait indefinitely for the status-count procedure
        ' instead of using the default timeout.
        Me.SqlSelectCommand1VC.CommandTimeout = 0

        ' The keys match the DataTable names in the mappings above, so a lookup by table name
        ' returns the adapter that fills that table.
        Me.m_Adapters.Add("Merge_View", Me.daMergeView)
        Me.m_Adapters.Add("Merge_View_Dependency", Me.daMergeViewDep)
        Me.m_Adapters.Add("Merge_View_Field", Me.daMergeViewFields)
        Me.m_Adapters.Add("Merge_View_SQLCommand", Me.daMergeCmds)
        Me.m_Adapters.Add("View_Status_Counts", Me.daViewCounts)
    End Sub

    ''' <summary>
    ''' Runs four updates in a fixed order over every baby row in gidBatch, each with the caller's
    ''' timeout. Only gidBatch, gidProtocol, gidStartingProtocolState and gidStartingEHDIStage are
    ''' used; gidFacility is not read.
    ''' </summary>
    Friend Sub SetProtocolForImportedData(ByVal gidBatch As Guid, ByVal gidProtocol As Guid, ByVal gidFacility As Guid, ByVal gidStartingProtocolState As Guid, ByVal gidStartingEHDIStage As Guid, ByVal intConnectTimeout As Short)
        Dim cmdProto As New SqlClient.SqlCommand
        Dim RecordsAffected As Long
        ' A fixed tracking-status ID that the updates below both write and test.
        Const strNOTTESTED As String = "AD105D1A-B10F-ACE0-0000-000000000001"


        ' The open sits outside the Try, so a failed open leaves nothing for the Finally to close.
        If Not Me.SqlConnection1.State = ConnectionState.Open Then
            Me.SqlConnection1.Open()
        End If
        Try
        cmdProto.Connection = Me.SqlConnection1
        cmdProto.CommandType = CommandType.Text
        cmdProto.CommandTimeout = intConnectTimeout
        '
        ' set protocol property
        '
        cmdProto.CommandText = "update baby set protocol_used = '" & gidProtocol.ToString.Replace("}", "").Replace("{", "") & "' where batch_id = '" & gidBatch.ToString & "'"
        ' RecordsAffected is overwritten by each update and never returned, so the row counts are
        ' discarded.
        RecordsAffected = cmdProto.ExecuteNonQuery

        ' set tracking_status (to 'NOT TESTED') for babies if not already set
        '
        cmdProto.CommandText = "update baby set tracking_status = '" & strNOTTESTED.ToString.Replace("}", "").Replace("{", "") & "' where tracking_status is null and batch_id = '" & gidBatch.ToString & "'"
        RecordsAffected = cmdProto.ExecuteNonQuery
        '
        ' set baby state for babies with a tracking state of 'NOT TESTED'
        '
        cmdProto.CommandText = "update baby set baby_state = '" & gidStartingProtocolState.ToString.Replace("}", "").Replace("{", "") & "' where batch_id = '" & gidBatch.ToString & "' and (tracking_status = " & " '" & strNOTTESTED.ToString.Replace("}", "").Replace("{", "") & "' or baby_state is null)"
        RecordsAffected = cmdProto.ExecuteNonQuery
        '
        ' set beginning ehdi stage for babies if not already assigned
        '
        cmdProto.CommandText = "update baby set baby_ehdi_stage = '" & gidStartingEHDIStage.ToString.Replace("}", "").Replace("{", "") & "' where baby_ehdi_stage is null and batch_id = '" & gidBatch.ToString & "'"
        RecordsAffected = cmdProto.ExecuteNonQuery

        Finally
            ' Closes the shared connection even if an update throws, and even if it was already
            ' open before the call.
            Me.SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same open, update and close pattern as SetProtocolForImportedData, for a single
    ''' column.
    ''' </summary>
    Friend Sub SetSourceFacilityForImportedBabies(ByVal gidBatch As Guid, ByVal gidFacility As Guid, ByVal intConnectTimeout As Short)
        Dim cmdImportBabies As New SqlClient.SqlCommand
        Dim RecordsAffected As Long

        If Not Me.SqlConnection1.State = ConnectionState.Open Then
            Me.SqlConnection1.Open()
        End If
        Try
        cmdImportBabies.Connection = Me.SqlConnection1
        cmdImportBabies.CommandType = CommandType.Text
        cmdImportBabies.CommandTimeout = intConnectTimeout
        '
        ' set source facility 
        '
        cmdImportBabies.CommandText = "update baby set source_facility = '" & gidFacility.ToString.Replace("}", "").Replace("{", "") & "' where source_facility is null and batch_id = '" & gidBatch.ToString & "'"
        RecordsAffected = cmdImportBabies.ExecuteNonQuery

        Finally
            Me.SqlConnection1.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row into HT4Merge's Error_Log after trimming and flattening the message and
    ''' details. A Nothing strMessage or strDetails throws on .Length inside the Try, so the
    ''' connection is still closed.
    ''' </summary>
    Public Sub WriteErrorMessagetoDB(ByVal gidBatch As Guid, ByVal gidFacility As Guid, ByVal intViewID As Short, ByVal strMessage As String, ByVal strDetails As String)
        ' Opens only from the Closed state; the other methods open whenever the state is anything
        ' other than Open.
        If cmdErrorMessage.Connection.State = ConnectionState.Closed Then
            cmdErrorMessage.Connection.Open()
        End If
        Try

        If strMessage.Length > 1000 Then
            ' A message longer than 1000 characters keeps its first 996 and gains "???". For
            ' example, a 1500-character message is stored as 999 characters.
            strMessage = strMessage.Substring(0, 996) & "???"
        End If
        ' CRLF pairs are replaced before lone CRs, so each pair becomes one space rather than a
        ' space followed by an LF. Lone LF characters are left in place.
        strMessage = strMessage.Replace(vbCrLf, " ")
        strMessage = strMessage.Replace(vbCr, " ")
        strMessage = strMessage.Replace(vbTab, "-")

        If strDetails.Length > 3000 Then
            ' This is the same cut as for the message at a 3000-character limit, so overlong
            ' details end up 2999 characters long.
            strDetails = strDetails.Substring(0, 2996) & "???"
        End If
        strDetails = strDetails.Replace(vbCrLf, " ")
        strDetails = strDetails.Replace(vbCr, " ")
        strDetails = strDetails.Replace(vbTab, "-")

        ' The message and details go in as parameters, while the view ID, facility and batch are
        ' written into the SQL text.
        cmdErrorMessage.CommandText = "INSERT INTO [HT4Merge].[dbo].[Error_Log]([view_id], [error_msg],[error_details], [facility_id], [batch_id])  VALUES(" & intViewID & ", @error_msg, @error_details, '" & gidFacility.ToString & "', '" & gidBatch.ToString & "')"
        ' The command object persists between calls, so old parameters must be removed before
        ' adding @error_msg and @error_details again.
        cmdErrorMessage.Parameters.Clear()
        cmdErrorMessage.Parameters.AddWithValue("@error_msg", strMessage)
        cmdErrorMessage.Parameters.AddWithValue("@error_details", strDetails)

        cmdErrorMessage.ExecuteNonQuery()

        Finally
            cmdErrorMessage.Connection.Close()
        End Try



    End Sub
    ''' <summary>
    ''' Returns a DataSet whose Error_Log table holds every error-log row for the batch; a batch
    ''' with no errors yields a table with zero rows. Unlike the insert above, this query names
    ''' Error_Log without a database, so it reads from the connection's default database.
    ''' </summary>
    Friend Function GetBatchErrorMessages(ByVal gidBatch As Guid) As DataSet
        Dim da As New SqlClient.SqlDataAdapter
        Dim cmd As SqlClient.SqlCommand
        Dim ds As New DataSet
        Dim intCount As Short

        cmd = New SqlClient.SqlCommand("select [id],[view_id], [error_msg],[error_details], [facility_id], [batch_id] from Error_Log where batch_id = '" & gidBatch.ToString & "'", SqlConnection1)
        da.SelectCommand = cmd
        ' Fill opens a closed connection itself and closes it again afterwards, so the check below
        ' matters only when the connection was already open before this call.
        intCount = da.Fill(ds, "Error_Log")

        If SqlConnection1.State = ConnectionState.Open Then
            SqlConnection1.Close()
        End If

        Return ds
    End Function

End Class
End Namespace
