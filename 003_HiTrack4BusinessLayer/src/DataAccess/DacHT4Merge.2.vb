' Prepares SqlDataAdapters for registration with the merge accessor and links an import batch's
' data source to a facility. AddAdapterToAccessor adds the shared @batch_id parameter and, unless
' told otherwise, @change_datetime to an adapter's commands, then stores it by name in m_Adapters.
' ShareBatchDataSourceWithFacility chooses database names from the connection string and runs one
' guarded insert.
Imports System.Data.SqlClient
Namespace DataAccess
Partial Public Class DacHT4Merge
    Inherits DataAccessor

    ''' <summary>
    ''' Parameters are added before the adapter is stored, so anything that later takes it from
    ''' m_Adapters by obj_name finds them already in place.
    ''' </summary>
    Private Sub AddAdapterToAccessor(ByVal obj_name As String, ByRef da As SqlDataAdapter, Optional ByVal includeChangeDateTime As Boolean = True)
        If includeChangeDateTime Then
            Me.AddChangeDateTimeParamToCommand(da)
        End If
        ' The batch parameter goes on all four commands, including Select, while change_datetime
        ' goes only on Update and Insert.
        Me.AddBatchIDParamToAdapter(da)
        m_Adapters.Add(obj_name, da)
    End Sub

    Private Sub AddBatchIDParamToAdapter(ByRef da As SqlDataAdapter)
        ' The Contains check keeps a second pass over the same adapter from adding a duplicate
        ' @batch_id, and a command that is Nothing is skipped.
        If Not da.SelectCommand Is Nothing AndAlso Not da.SelectCommand.Parameters.Contains("@batch_id") Then
            Me.AddBatchIDParamToCommand(da.SelectCommand)
        End If
        If Not da.UpdateCommand Is Nothing AndAlso Not da.UpdateCommand.Parameters.Contains("@batch_id") Then
            Me.AddBatchIDParamToCommand(da.UpdateCommand)
        End If
        If Not da.InsertCommand Is Nothing AndAlso Not da.InsertCommand.Parameters.Contains("@batch_id") Then
            Me.AddBatchIDParamToCommand(da.InsertCommand)
        End If
        If Not da.DeleteCommand Is Nothing AndAlso Not da.DeleteCommand.Parameters.Contains("@batch_id") Then
            Me.AddBatchIDParamToCommand(da.DeleteCommand)
        End If
    End Sub
    Private Sub AddChangeDateTimeParamToCommand(ByRef da As SqlDataAdapter)
        If Not da.UpdateCommand Is Nothing AndAlso Not da.UpdateCommand.Parameters.Contains("@change_datetime") Then
            Me.AddChangeDateTimeParamToCommand(da.UpdateCommand)
        End If
        If Not da.InsertCommand Is Nothing AndAlso Not da.InsertCommand.Parameters.Contains("@change_datetime") Then
            Me.AddChangeDateTimeParamToCommand(da.InsertCommand)
        End If
    End Sub

    Private Sub AddBatchIDParamToCommand(ByRef cmd As SqlCommand)
        ' No source column is given, so the adapter never fills this from a row; the caller must
        ' set its Value before Fill or Update.
        cmd.Parameters.Add(New SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))
    End Sub
    Private Sub AddChangeDateTimeParamToCommand(ByRef cmd As SqlCommand)
        ' Bound to the change_datetime column, so during Update each row sends its own value.
        cmd.Parameters.Add(New SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
    End Sub

    Public Sub ShareBatchDataSourceWithFacility(ByVal gidBatchID As Guid, ByVal gidFacility As Guid)
        Dim dbName As String = "HT4Merge"
        Dim ht4dbname As Object = "HiTrack_4"
        ' If this returns False, the names HT4Merge and HiTrack_4 are kept.
        If Common.IsHiTrack5DB(Me.SqlConnection1.ConnectionString) Then
            dbName = "HiTrack_Merge"
            ht4dbname = "HiTrack_Main"
        End If
        ' Pairs the batch's data_source_id with gidFacility only when that facility does not
        ' already list that equipment; a batch id with no import_batch row selects nothing, so
        ' nothing is inserted.
        Dim cmdShareEquip As New SqlCommand( _
            "insert into " + ht4dbname + "..equipment_used_at_facility ([equip_id], [facility_id]) select data_source_id ,'" _
            & gidFacility.ToString() _
            & "' from " + dbName + "..import_batch where id = '" _
            & gidBatchID.ToString() _
            & "' and not exists (select e2.equip_id from " + ht4dbname + "..equipment_used_at_facility e2 where e2.facility_id = '" _
            & gidFacility.ToString() _
            & "' and e2.equip_id in (select b2.data_source_id from " + dbName + "..import_batch b2 where b2.id = '" _
            & gidBatchID.ToString() _
            & "'))", Me.SqlConnection1)
        ' Any error from opening or executing is passed on to the caller, so the caller can tell
        ' whether a row was inserted.
        Try
            If Me.SqlConnection1.State = ConnectionState.Closed Then
                Me.SqlConnection1.Open()
            End If
            cmdShareEquip.ExecuteNonQuery()
            ' The connection is closed here even if the caller opened it earlier; Finally closes
            ' it again only when an exception skipped this line.
            Me.SqlConnection1.Close()
        Finally
            If Not Me.SqlConnection1 Is Nothing AndAlso Me.SqlConnection1.State = ConnectionState.Open Then
                Me.SqlConnection1.Close()
            End If
        End Try
    End Sub

End Class
End Namespace
