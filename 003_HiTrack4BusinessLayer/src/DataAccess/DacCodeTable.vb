' Gives every code look-up table one shared set of stored-procedure commands, with a table-name
' parameter choosing the table. The constructor builds a SqlDataAdapter whose select, insert,
' update and delete commands all share one SqlConnection. It also builds a separate
' duplicate-check command on that connection and registers the adapter in the inherited m_Adapters
' collection under the key "CodeType". The @TableName parameters have no source column, so they
' never take values from row data; their values must be set before the adapter runs a command.
' DuplicateExists uses the same connection and closes it when it finishes.
Imports System.Data.SqlClient

Namespace DataAccess
	Public Class DacCodeTable
		Inherits DataAccessor
		' Only one DacCodeTable class is needed because all of the code "look-up"
		' tables have a common structure.  The TableName parameter is used to
		' specify which code table is being accessed.

		Friend WithEvents cmdCodeSelect As SqlCommand
		Friend WithEvents cmdCodeInsert As SqlCommand
		Friend WithEvents cmdCodeUpdate As SqlCommand
		Friend WithEvents cmdCodeDelete As SqlCommand
		Friend WithEvents cmdDupCheck As SqlCommand
		Friend WithEvents SqlConnection1 As SqlConnection
		Friend WithEvents daCodeTable As SqlDataAdapter

		Public Sub New(ConnectionString As String)
			daCodeTable = New SqlDataAdapter
			cmdCodeSelect = New SqlCommand
			cmdCodeInsert = New SqlCommand
			cmdCodeUpdate = New SqlCommand
			cmdCodeDelete = New SqlCommand
			cmdDupCheck = New SqlCommand
			SqlConnection1 = New SqlConnection

			SqlConnection1.ConnectionString = ConnectionString

			'daCodeTable
			daCodeTable.SelectCommand = cmdCodeSelect
			daCodeTable.InsertCommand = cmdCodeInsert
			daCodeTable.UpdateCommand = cmdCodeUpdate
			daCodeTable.DeleteCommand = cmdCodeDelete
			' The first unnamed result set ("Table") becomes the "CodeType" DataTable, with each
			' column mapped to the same name, so rows hold code, alt_code, description,
			' date_obsoleted, visibility and the two change-tracking columns.
			daCodeTable.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "CodeType", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})

			'cmdCodeSelect
			cmdCodeSelect.CommandText = "procCodeTableSelect"
			cmdCodeSelect.CommandType = CommandType.StoredProcedure
			cmdCodeSelect.Connection = SqlConnection1
			cmdCodeSelect.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50))

			'cmdCodeInsert
			cmdCodeInsert.CommandText = "procCodeTableInsert"
			cmdCodeInsert.CommandType = CommandType.StoredProcedure
			cmdCodeInsert.Connection = SqlConnection1
			' The return-value parameter receives the procedure's integer return code; nothing in
			' this class reads it.
			cmdCodeInsert.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
			' Insert sends only the five data columns plus @TableName; change_datetime and
			' change_user_id are not passed on insert, unlike update.
			cmdCodeInsert.Parameters.Add(New SqlParameter("@code", SqlDbType.UniqueIdentifier, 16, "code"))
			cmdCodeInsert.Parameters.Add(New SqlParameter("@alt_code", SqlDbType.VarChar, 20, "alt_code"))
			cmdCodeInsert.Parameters.Add(New SqlParameter("@description", SqlDbType.VarChar, 1024, "description"))
			cmdCodeInsert.Parameters.Add(New SqlParameter("@date_obsoleted", SqlDbType.DateTime, 8, "date_obsoleted"))
			cmdCodeInsert.Parameters.Add(New SqlParameter("@visibility", SqlDbType.SmallInt, 2, "visibility"))
			cmdCodeInsert.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50))

			'cmdCodeUpdate
			cmdCodeUpdate.CommandText = "procCodeTableModify"
			cmdCodeUpdate.CommandType = CommandType.StoredProcedure
			cmdCodeUpdate.Connection = SqlConnection1
			' These parameters use the default Current row version, so the row's edited values are
			' sent, keyed by @code.
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@code", SqlDbType.UniqueIdentifier, 16, "code"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@alt_code", SqlDbType.VarChar, 20, "alt_code"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@description", SqlDbType.VarChar, 1024, "description"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@date_obsoleted", SqlDbType.DateTime, 8, "date_obsoleted"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@visibility", SqlDbType.SmallInt, 2, "visibility"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@change_datetime", SqlDbType.DateTime, 8, "change_datetime"))
			cmdCodeUpdate.Parameters.Add(New SqlParameter("@change_user_id", SqlDbType.VarChar, 50, "change_user_id"))

			'cmdCodeDelete
			cmdCodeDelete.CommandText = "procCodeTableDelete"
			cmdCodeDelete.CommandType = CommandType.StoredProcedure
			cmdCodeDelete.Connection = SqlConnection1
			' The Original row version is used so that the delete targets the key the row was
			' loaded with, even if code was changed before deletion.
			cmdCodeDelete.Parameters.Add(New SqlParameter("@code", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", DataRowVersion.Original, Nothing))
			cmdCodeDelete.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50))

			'cmdDupCheck
			cmdDupCheck.CommandText = "procCodeTableDupCheck"
			cmdDupCheck.CommandType = CommandType.StoredProcedure
			cmdDupCheck.Connection = SqlConnection1
			cmdDupCheck.Parameters.Add(New SqlParameter("@code", SqlDbType.UniqueIdentifier, 16))
			cmdDupCheck.Parameters.Add(New SqlParameter("@TableName", SqlDbType.VarChar, 50))
			cmdDupCheck.Parameters.Add(New SqlParameter("@description", SqlDbType.VarChar, 1024))
			cmdDupCheck.Parameters.Add(New SqlParameter("@alt_code", SqlDbType.VarChar, 20))
			' The procedure reports a duplicate through this one-character output, which
			' DuplicateExists compares with "Y".
			cmdDupCheck.Parameters.Add(New SqlParameter("@exists", SqlDbType.Char, 1))
			cmdDupCheck.Parameters("@exists").Direction = ParameterDirection.Output

			' Registering under "CodeType" matches the table mapping above, so this adapter's key
			' and the DataTable name agree.
			m_Adapters.Add("CodeType", daCodeTable)

		End Sub

		Public Function DuplicateExists(gidCode As System.Guid, strTableName As String, strDescription As String, strAltCode As String) As Boolean
			Dim cmd As SqlCommand
			Dim params As SqlParameterCollection

			cmd = cmdDupCheck
			' The connection is opened only when it is closed, because opening an already open
			' SqlConnection throws.
			If cmd.Connection.State = ConnectionState.Closed Then cmd.Connection.Open()

			params = cmd.Parameters
			params("@code").Value = gidCode
			params("@TableName").Value = strTableName
			params("@description").Value = Common.SQLText(strDescription, True)
			' An empty alt code is sent as DBNull rather than an empty string; in VB a Nothing
			' string also equals "", so Nothing becomes DBNull too.
			If strAltCode <> "" Then
				params("@alt_code").Value = Common.SQLText(strAltCode, True)
			Else
				params("@alt_code").Value = DBNull.Value
			End If

			params = Nothing

			Try
				' The command returns no rows, so ExecuteNonQuery is enough; the result comes back
				' through the @exists output parameter.
				cmd.ExecuteNonQuery()
			Finally
				' The connection is closed even if execution throws, and output parameters stay
				' readable after closing.
				cmd.Connection.Close()
			End Try

			' Only an exact "Y" counts as a duplicate; for example "N" returns False.
			If cmd.Parameters("@exists").Value = "Y" Then
				Return True
			Else
				Return False
			End If
		End Function
	End Class
End Namespace
