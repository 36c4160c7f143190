' Builds a data adapter for audiogram records, with select, insert and delete stored procedures
' over one shared SQL Server connection. No update command is assigned, so the adapter can add and
' remove rows but cannot save edits to existing ones. DataAdapter.Update raises an error if it
' meets a modified row. The constructor wires the commands and parameters, sets the connection
' string last, and then registers the adapter under the key "Audiogram".
Imports System.Data.SqlClient

Namespace DataAccess
	Public Class DacAudiogram
		Inherits DataAccessor


		Friend WithEvents sdaAudiogram As System.Data.SqlClient.SqlDataAdapter
		Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand
		Friend WithEvents cnn As System.Data.SqlClient.SqlConnection
		''' <summary>
		''' The base constructor runs implicitly here. The connection string is assigned near the
		''' end. This works because every command holds a reference to the same connection object.
		''' </summary>
		Public Sub New(ByVal ConnectionString As String)


			Me.sdaAudiogram = New System.Data.SqlClient.SqlDataAdapter
			Me.cmdSelect = New System.Data.SqlClient.SqlCommand
			Me.cmdInsert = New System.Data.SqlClient.SqlCommand
			Me.cmdDelete = New System.Data.SqlClient.SqlCommand
			Me.cnn = New System.Data.SqlClient.SqlConnection
			'
			'sdaAudiogram
			'
			Me.sdaAudiogram.DeleteCommand = Me.cmdDelete
			Me.sdaAudiogram.InsertCommand = Me.cmdInsert
			Me.sdaAudiogram.SelectCommand = Me.cmdSelect
			' Fill loads the first result set into a DataTable named "procAudiogramSelect", not
			' "Audiogram", so callers must look the table up by that name.
			Me.sdaAudiogram.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procAudiogramSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("title", "title"), New System.Data.Common.DataColumnMapping("date_created", "date_created"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
			'
			'cmdSelect
			'
			Me.cmdSelect.CommandText = "[procAudiogramSelect]"
			Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdSelect.Connection = Me.cnn
			Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' Here the select parameter is named @baby_id. It has no source column, so the caller
			' sets its Value before Fill.
			Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
			'
			'cmdInsert
			'
			Me.cmdInsert.CommandText = "[procAudiogramInsert]"
			Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdInsert.Connection = Me.cnn
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' Insert values come from each added row's current version, including change_datetime,
			' so the row must carry that value itself.
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@title", System.Data.SqlDbType.VarChar, 64, "title"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
			'
			'cmdDelete
			'
			Me.cmdDelete.CommandText = "[procAudiogramDelete]"
			Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdDelete.Connection = Me.cnn
			Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' Reads id from the Original version, the only version a deleted row still has.
			Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

			'
			'cnn
			'
			Me.cnn.ConnectionString = ConnectionString
			m_Adapters.Add("Audiogram", sdaAudiogram)

		End Sub
	End Class
End Namespace
