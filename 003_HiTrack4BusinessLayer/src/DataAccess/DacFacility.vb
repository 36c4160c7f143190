' Sets up ADO.NET adapters that load and save facility rows and facility-to-protocol link rows
' through stored procedures, and registers both in the inherited m_Adapters collection under their
' table names. Every command shares the one connection cnn, which gets its connection string at
' the end of the constructor. Separate methods read the active protocol list with inline SQL, and
' read the change log or the view log through one shared command. That command's text, timeout and
' parameters are changed on each call, so each log method sets all three before it fills.
Imports System.Data.SqlClient

Namespace DataAccess

Public Class DacFacility
    Inherits DataAccessor

    ''' <summary>
    ''' Facility adapter. Its select, insert, update and delete commands are wired to stored
    ''' procedures in the constructor.
    ''' </summary>
    Protected sdaFacility As New SqlDataAdapter
    Protected cmdSelect As New SqlCommand
    Protected cmdInsert As New SqlCommand
    Protected cmdUpdate As New SqlCommand
    Protected cmdDelete As New SqlCommand
    ''' <summary>
    ''' Shared by every command here and never opened explicitly. A fill on a closed connection
    ''' opens it and closes it again afterwards.
    ''' </summary>
    Protected cnn As New SqlConnection
    ''' <summary>
    ''' Serves both GetChangeLog and GetViewLog. Each call overwrites its CommandText and parameter
    ''' values, so it holds whatever the last call left in it.
    ''' </summary>
    Protected cmdChangeLog As New SqlCommand
    Friend WithEvents daChangeLog As New SqlDataAdapter

    ''' <summary>
    ''' Adapter for the link rows between facilities and protocols. It is registered in m_Adapters
    ''' as Protocol_used_by_Facility.
    ''' </summary>
    Friend WithEvents daProts As New SqlDataAdapter
    Friend WithEvents cmdSelectProts As New SqlCommand
    Friend WithEvents cmdInsertProts As New SqlCommand
    Friend WithEvents cmdUpdateProts As New SqlCommand
    Friend WithEvents cmdDeleteProts As New SqlCommand

    Public Sub New(ByVal ConnectionString As String)
        ' The change-log adapter is wired to its command first. The command's text and parameters
        ' are filled in further down.
        daChangeLog.SelectCommand = cmdChangeLog
        cmdChangeLog.Connection = cnn


        '
        'sdaFacility
        '
        sdaFacility.DeleteCommand = cmdDelete
        sdaFacility.InsertCommand = cmdInsert
        sdaFacility.SelectCommand = cmdSelect
        ' Fill names its result sets Table, Table1 and so on. The first set is loaded as Facility.
        ' A second set, if the procedure returns one, keeps the name Table1 and carries the extra
        ' Protocol_Used_name column.
        sdaFacility.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facility", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("facility_type", "facility_type"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")}), New System.Data.Common.DataTableMapping("Table1", "Table1", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("facility_type", "facility_type"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("Protocol_Used_name", "Protocol_Used_name")})})
        sdaFacility.UpdateCommand = cmdUpdate
        '
        'cmdSelect
        '
        cmdSelect.CommandText = "[procFacilityList]"
        cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
        cmdSelect.Connection = cnn
        ' Return-value parameters like this one only receive the procedure's return code. They
        ' take nothing from the row.
        cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' @id and @ddOnly have no source column. Their values come only from code that sets them
        ' directly before a fill.
        cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))
        cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ddOnly", System.Data.SqlDbType.VarChar, 1))
        '
        'cmdInsert
        '
        cmdInsert.CommandText = "[procFacilityCreate]"
        cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        cmdInsert.Connection = cnn
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Each insert parameter takes the Current value of the named row column. Some names
        ' differ, for example @facilityName reads party_name and @facilityType reads
        ' facility_type.
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
        ' Values are sent as VarChar of size 102, and alt_id further down as size 20. Renaming or
        ' resizing a column means changing it both here and in the update command.
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facilityName", System.Data.SqlDbType.VarChar, 102, "party_name"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facilityType", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_type"))
        '
        'cmdUpdate
        '
        cmdUpdate.CommandText = "[procFacilityModify]"
        cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
        cmdUpdate.Connection = cnn
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facilityName", System.Data.SqlDbType.VarChar, 102, "party_name"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        ' Only the update sends change_datetime, taken from the row's current value. The insert
        ' command has no such parameter.
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facilityType", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_type"))
        '
        'cmdDelete
        '
        cmdDelete.CommandText = "[procFacilityRemove]"
        cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        cmdDelete.Connection = cnn
        cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The key is read from the Original row version. A row marked deleted has no Current
        ' version, so binding to Current would fail for every delete.
        cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeleteID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        Me.daProts.DeleteCommand = Me.cmdDeleteProts
        Me.daProts.InsertCommand = Me.cmdInsertProts
        Me.daProts.SelectCommand = Me.cmdSelectProts
        ' The link table mapping has three columns. The insert and update commands below bind only
        ' facility_id and protocol_id, so protocol_name is never written back.
        Me.daProts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Protocol_used_by_Facility", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("protocol_id", "protocol_id"), New System.Data.Common.DataColumnMapping("protocol_name", "protocol_name")})})
        Me.daProts.UpdateCommand = Me.cmdUpdateProts
        '
        'cmdSelectProts
        '
        Me.cmdSelectProts.CommandText = "[procProtocol4FacilitySelect]"
        Me.cmdSelectProts.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelectProts.Connection = cnn
        Me.cmdSelectProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The source column is not used on a select. The facility id must be set on this
        ' parameter's Value before daProts fills.
        Me.cmdSelectProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))

        '
        'cmdInsertProts
        '
        Me.cmdInsertProts.CommandText = "[procProtocol4FacilityCreate]"
        Me.cmdInsertProts.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsertProts.Connection = cnn
        Me.cmdInsertProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsertProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdInsertProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, "protocol_id"))

        '
        'cmdUpdateProts
        '
        Me.cmdUpdateProts.CommandText = "[procProtocol4FacilityUpdate]"
        Me.cmdUpdateProts.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdateProts.Connection = cnn
        Me.cmdUpdateProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdUpdateProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, "protocol_id"))
        ' The update sends both the new and the original key values, so the procedure can find the
        ' row even when a key column changed. For example, a row whose protocol_id changed from A
        ' to B sends @protocol_id = B and @Original_protocol_id = A.
        Me.cmdUpdateProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdUpdateProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "protocol_id", System.Data.DataRowVersion.Original, Nothing))

        '
        'cmdDeleteProts
        '
        Me.cmdDeleteProts.CommandText = "[procProtocol4FacilityRemove]"
        Me.cmdDeleteProts.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDeleteProts.Connection = cnn
        Me.cmdDeleteProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The delete, like the facility delete, identifies the link row only by Original values,
        ' which a deleted row still exposes.
        Me.cmdDeleteProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDeleteProts.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "protocol_id", System.Data.DataRowVersion.Original, Nothing))

        '
        'cmdChangeLog
        '
        cmdChangeLog.CommandText = "[procViewChangeLog]"
        cmdChangeLog.CommandType = System.Data.CommandType.StoredProcedure
        cmdChangeLog.Connection = cnn
        cmdChangeLog.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, _
        System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The source columns on these parameters play no part in filling. GetChangeLog and
        ' GetViewLog set all three values by hand before each fill.
        cmdChangeLog.Parameters.Add(New System.Data.SqlClient.SqlParameter("@g_or_f_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        cmdChangeLog.Parameters.Add(New System.Data.SqlClient.SqlParameter("@oldestdate", System.Data.SqlDbType.DateTime, 8, "oldestdate"))
        cmdChangeLog.Parameters.Add(New System.Data.SqlClient.SqlParameter("@newestdate", System.Data.SqlDbType.DateTime, 8, "newestdate"))
        ' This runs after every command has been given cnn, and they all hold the same connection
        ' object. So setting the string here reaches each of them.
        cnn.ConnectionString = ConnectionString

        ' The keys match the table names in each adapter's mapping, Facility and
        ' Protocol_used_by_Facility.
        m_Adapters.Add("Facility", sdaFacility)
        m_Adapters.Add("Protocol_used_by_Facility", daProts)
    End Sub

    ''' <summary>
    ''' Builds a new adapter and command on each call and reads HTProtocol with inline SQL. Only
    ''' rows whose date_obsoleted is null are returned, ordered by list_order, in a DataSet table
    ''' named HTProtocol.
    ''' </summary>
    Public Function GetProtocolDDL() As DataSet
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter
        Dim cmdSel As New SqlCommand
        da.SelectCommand = cmdSel
        cmdSel.CommandText = _
        "select id,protocol_name,description from HTProtocol " + _
        "where date_obsoleted is null order by list_order"
        cmdSel.CommandType = CommandType.Text
        cmdSel.Connection = cnn
        da.Fill(ds, "HTProtocol")
        Return ds
    End Function

    Public Function GetChangeLog(ByVal gidFacilityID As System.Guid, _
    ByVal oldestdate As Date, ByVal newestdate As Date, ByVal timeout As Integer) As DataSet
        Dim ds As New DataSet
        ' The text must be reset on every call, because GetViewLog points this same command at
        ' procViewViewLog.
        cmdChangeLog.CommandText = "[procViewChangeLog]"
        ' The timeout only ever grows. If the command is at 30 and timeout is 10, it stays 30. If
        ' timeout is 120, it becomes 120 and stays there for later calls to both log methods.
        If cmdChangeLog.CommandTimeout < timeout Then cmdChangeLog.CommandTimeout = timeout
        ' Any earlier values on these parameters are overwritten, so each call passes exactly its
        ' own facility id and date range.
        cmdChangeLog.Parameters.Item("@g_or_f_id").Value = gidFacilityID
        cmdChangeLog.Parameters.Item("@oldestdate").Value = oldestdate
        cmdChangeLog.Parameters.Item("@newestdate").Value = newestdate
        ' Each call fills a fresh DataSet, so results never pile up across calls. Both log methods
        ' name the loaded table Change_Log.
        daChangeLog.Fill(ds, "Change_Log")
        Return ds
    End Function
    Public Function GetViewLog(ByVal gidFacilityID As System.Guid, _
    ByVal oldestdate As Date, ByVal newestdate As Date, ByVal timeout As Integer) As DataSet
        Dim ds As New DataSet
        ' This switches the shared command to procViewViewLog. The switch lasts until GetChangeLog
        ' sets the text back.
        cmdChangeLog.CommandText = "[procViewViewLog]"
        ' Shares the grow-only rule with GetChangeLog. A long timeout requested by either method
        ' stays in force for both.
        If cmdChangeLog.CommandTimeout < timeout Then cmdChangeLog.CommandTimeout = timeout
        cmdChangeLog.Parameters.Item("@g_or_f_id").Value = gidFacilityID
        cmdChangeLog.Parameters.Item("@oldestdate").Value = oldestdate
        cmdChangeLog.Parameters.Item("@newestdate").Value = newestdate
        ' The view log also lands in a table named Change_Log. Callers read it under that name,
        ' not a view-log name.
        daChangeLog.Fill(ds, "Change_Log")
        Return ds
    End Function
End Class
End Namespace
