' Sets up data access for equipment records over one connection string, using stored procedures
' for every call. The equipment-type adapter only reads rows. The equipment adapter has select,
' insert, update and delete commands whose parameters are bound to DataTable columns, so an
' adapter Update sends each changed row through the matching procedure. A separate command fetches
' a new GUID through an output parameter. At the end, the two adapters and that command are
' registered by name in m_Adapters and m_Commands, and callers reach them through those keys; the
' constructor itself never opens the connection.
Option Strict On
Option Explicit On 
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacEquipment
	Inherits DataAccessor

	''' <summary>
	''' The single connection that all five commands share; its connection string comes only from
	''' the constructor argument.
	''' </summary>
	Protected SqlConnection1 As System.Data.SqlClient.SqlConnection
	''' <summary>
	''' Only a select command is assigned to this adapter, so it can fill the Equipment_Type table
	''' but has no commands for writing changes back.
	''' </summary>
	Protected daEquipType As System.Data.SqlClient.SqlDataAdapter
	Protected SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
	''' <summary>
	''' The one adapter here that can write: its insert, update and delete commands are picked per
	''' row by RowState when Update runs.
	''' </summary>
	Protected daEquipment As System.Data.SqlClient.SqlDataAdapter
	Protected SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
	Protected SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
	Protected SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
	Protected SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
	''' <summary>
	''' This command is created further down with the other settings, not in the block below, and is
	''' used directly rather than through an adapter.
	''' </summary>
	Protected WithEvents cmdGetNextGuid As System.Data.SqlClient.SqlCommand

	Public Sub New(ByVal strConnect As String)
		MyBase.new()

		' All objects are created before any is configured, because the settings below link them
		' together (adapter to command, command to connection) and need each object to exist
		' already.
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
		Me.daEquipType = New System.Data.SqlClient.SqlDataAdapter
		Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
		Me.daEquipment = New System.Data.SqlClient.SqlDataAdapter
		Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
		Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
		'
		'SqlConnection1
		'
		Me.SqlConnection1.ConnectionString = strConnect

		'
		'daEquipType
		'
		Me.daEquipType.SelectCommand = Me.SqlSelectCommand2
		' "Table" is the source name an adapter gives the first result set it fills, so the list
		' procedure's rows land in a DataTable named Equipment_Type. Each column maps to the same
		' name.
		Me.daEquipType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Equipment_Type", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Data_Model_Used", "Data_Model_Used"), New System.Data.Common.DataColumnMapping("Equip_Type_Name", "Equip_Type_Name"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("Visability", "Visability"), New System.Data.Common.DataColumnMapping("Executable_Path", "Executable_Path"), New System.Data.Common.DataColumnMapping("Exe_Handle", "Exe_Handle"), New System.Data.Common.DataColumnMapping("file_name", "file_name"), New System.Data.Common.DataColumnMapping("version", "version"), New System.Data.Common.DataColumnMapping("import_alias", "import_alias"), New System.Data.Common.DataColumnMapping("uses_merge_level", "uses_merge_level"), New System.Data.Common.DataColumnMapping("is_user_defined", "is_user_defined")})})
		'
		'SqlSelectCommand2
		'
		Me.SqlSelectCommand2.CommandText = "[procEquipTypeList]"
		' With StoredProcedure, CommandText is taken as a procedure name and parameters are passed
		' by name, not spliced into SQL text.
		Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand2.Connection = Me.SqlConnection1
		' The procedure takes no inputs; the return value is readable only after the command has
		' run.
		Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		'
		'daEquipment
		'
		Me.daEquipment.DeleteCommand = Me.SqlDeleteCommand1
		Me.daEquipment.InsertCommand = Me.SqlInsertCommand1
		Me.daEquipment.SelectCommand = Me.SqlSelectCommand1
		' Several mapped columns (user_name, EquipType, uses_merge_level, protocol_for_facility,
		' file_name) are filled on read, but no write parameter below is bound to them, so edits
		' to them are not sent back.
		Me.daEquipment.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Equipment", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("Equipment_Type", "Equipment_Type"), New System.Data.Common.DataColumnMapping("EquipmentName", "EquipmentName"), New System.Data.Common.DataColumnMapping("SerialNumber", "SerialNumber"), New System.Data.Common.DataColumnMapping("ModelName", "ModelName"), New System.Data.Common.DataColumnMapping("execution_parameters", "execution_parameters"), New System.Data.Common.DataColumnMapping("File_Location", "File_Location"), New System.Data.Common.DataColumnMapping("user_name", "user_name"), New System.Data.Common.DataColumnMapping("EquipType", "EquipType"), New System.Data.Common.DataColumnMapping("used_at_facility_id", "used_at_facility_id"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("uses_merge_level", "uses_merge_level"), New System.Data.Common.DataColumnMapping("protocol_for_facility", "protocol_for_facility"), New System.Data.Common.DataColumnMapping("file_name", "file_name")})})
		Me.daEquipment.UpdateCommand = Me.SqlUpdateCommand1
		'
		'SqlSelectCommand1
		'
		Me.SqlSelectCommand1.CommandText = "[procEquipmentList]"
		Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand1.Connection = Me.SqlConnection1
		' The select parameters have no source column, so a caller must set their values on
		' SelectCommand.Parameters before calling Fill.
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_at_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, True, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_name", System.Data.SqlDbType.VarChar, 50, ""))
		' @facility_name carries up to 102 characters, longer than the 50 allowed for @user_name.
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_name", System.Data.SqlDbType.VarChar, 102, ""))
		'
		'SqlInsertCommand1
		'
		Me.SqlInsertCommand1.CommandText = "[procEquipmentCreate]"
		Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlInsertCommand1.Connection = Me.SqlConnection1
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' ID is sent as a plain input taken from the row's current value and nothing is returned
		' through a parameter, so a new row needs its ID set before Update runs.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Equipment_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Equipment_Type", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EquipmentName", System.Data.SqlDbType.VarChar, 50, "EquipmentName"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SerialNumber", System.Data.SqlDbType.VarChar, 50, "SerialNumber"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ModelName", System.Data.SqlDbType.VarChar, 50, "ModelName"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@execution_parameters", System.Data.SqlDbType.VarChar, 400, "execution_parameters"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@File_Location", System.Data.SqlDbType.VarChar, 1000, "File_Location"))
		' The parameter name differs from the column it reads; the link is made through
		' SourceColumn, so renaming the column in the mapping also means changing it here.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Used_At_Facility", System.Data.SqlDbType.UniqueIdentifier, 16, "used_at_facility_id"))
		' @user_name is filled from change_user_id, not from the user_name column, and it is
		' NVarChar 30 even though the select's @user_name is VarChar 50.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_name", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
		'
		'SqlUpdateCommand1
		'
		Me.SqlUpdateCommand1.CommandText = "[procEquipmentModify]"
		Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Equipment_Type", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "Equipment_Type", System.Data.DataRowVersion.Current, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EquipmentName", System.Data.SqlDbType.VarChar, 50, "EquipmentName"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SerialNumber", System.Data.SqlDbType.VarChar, 50, "SerialNumber"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ModelName", System.Data.SqlDbType.VarChar, 50, "ModelName"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@execution_parameters", System.Data.SqlDbType.VarChar, 400, "execution_parameters"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@File_Location", System.Data.SqlDbType.VarChar, 1000, "File_Location"))
		' Update passes no facility and no @Original_ values, so the procedure finds the row by
		' the ID's current value and cannot move equipment to another facility.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_name", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
		'
		'SqlDeleteCommand1
		'
		Me.SqlDeleteCommand1.CommandText = "[procEquipmentDelete]"
		Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' A deleted row has no Current version, so the key is read from the Original version; this
		' is also the ID the row had when it was loaded.
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
		' The facility GUID is taken from the row's used_at_facility_id along with the ID, so the
		' delete procedure gets both keys.
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "used_at_facility_id"))
		'
		'cmdGetNextGuid
		'
		Me.cmdGetNextGuid = New System.Data.SqlClient.SqlCommand
		' This is the only procedure name given with the dbo schema.
		Me.cmdGetNextGuid.CommandText = "dbo.[procGetNextGuid]"
		Me.cmdGetNextGuid.CommandType = System.Data.CommandType.StoredProcedure
		Me.cmdGetNextGuid.Connection = Me.SqlConnection1
		Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' The new GUID comes back only in @NextID after the command runs. Since it is run
		' directly, not by an adapter that opens and closes the connection itself, the caller must
		' open SqlConnection1 before executing it.
		Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Output, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
		' The keys match the DataTable names set in the table mappings, so a caller can find an
		' adapter by the table it fills.
		m_Adapters.Add("Equipment_Type", daEquipType)
		m_Adapters.Add("Equipment", daEquipment)
		' Registered under the field's own name, which is how callers find the GUID command in
		' m_Commands.
		m_Commands.Add("cmdGetNextGuid", cmdGetNextGuid)

	End Sub

End Class
End Namespace
