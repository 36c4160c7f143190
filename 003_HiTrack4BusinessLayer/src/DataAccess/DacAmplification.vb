' Builds a data adapter for amplification records. Its select, insert, update and delete
' operations each call a stored procedure over one shared SQL Server connection. The constructor
' creates the connection from the given string and creates the four commands. It binds each
' insert, update and delete parameter to a column of the mapped table. Last, it registers the
' adapter in the inherited m_Adapters collection under the key "Amplification". No connection is
' opened here; the adapter opens a closed connection itself when it fills or saves, then closes it
' again.
Imports System.Data.SqlClient

Namespace DataAccess
	Public Class DacAmplification
		Inherits DataAccessor


		''' <summary>
		''' One adapter for the table. Its four command properties are set to the commands below, so
		''' Fill runs cmdSelect and Update picks the insert, update or delete command by each row's
		''' state.
		''' </summary>
		Friend WithEvents sdaAmplification As System.Data.SqlClient.SqlDataAdapter
		Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
		Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand
		''' <summary>
		''' A single connection object is shared by all four commands, so the string set on it
		''' reaches every command.
		''' </summary>
		Friend WithEvents cnn As System.Data.SqlClient.SqlConnection
		''' <summary>
		''' The connection string is only stored here and the connection is not opened, so an
		''' unreachable server shows up first on Fill or Update.
		''' </summary>
		Public Sub New(ByVal ConnectionString As String)

			MyBase.New()

			Me.sdaAmplification = New System.Data.SqlClient.SqlDataAdapter
			Me.cmdSelect = New System.Data.SqlClient.SqlCommand
			Me.cmdInsert = New System.Data.SqlClient.SqlCommand
			Me.cmdUpdate = New System.Data.SqlClient.SqlCommand
			Me.cmdDelete = New System.Data.SqlClient.SqlCommand
			Me.cnn = New System.Data.SqlClient.SqlConnection
			'
			'cnn
			'
			Me.cnn.ConnectionString = ConnectionString
			'
			'sdaAmplification
			'
			Me.sdaAmplification.DeleteCommand = Me.cmdDelete
			Me.sdaAmplification.InsertCommand = Me.cmdInsert
			Me.sdaAmplification.SelectCommand = Me.cmdSelect
			' The first result set, which the adapter names "Table", goes into a DataTable called
			' "Amplification", and every column keeps its name. FullName is mapped here but bound
			' to no insert or update parameter, so it is read and never sent back.
			Me.sdaAmplification.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Amplification", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("style", "style"), New System.Data.Common.DataColumnMapping("date_fitted", "date_fitted"), New System.Data.Common.DataColumnMapping("discontinued_date", "discontinued_date"), New System.Data.Common.DataColumnMapping("manufacturer", "manufacturer"), New System.Data.Common.DataColumnMapping("model_number", "model_number"), New System.Data.Common.DataColumnMapping("serial_number", "serial_number"), New System.Data.Common.DataColumnMapping("warranty_date", "warranty_date"), New System.Data.Common.DataColumnMapping("date_of_purchase", "date_of_purchase"), New System.Data.Common.DataColumnMapping("fitter_id", "fitter_id"), New System.Data.Common.DataColumnMapping("FullName", "FullName"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
			Me.sdaAmplification.UpdateCommand = Me.cmdUpdate
			'
			'cmdSelect
			'
			Me.cmdSelect.CommandText = "[procAmplificationSelect]"
			Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdSelect.Connection = Me.cnn
			' Receives the procedure's integer return code after it runs; it reads from no row
			' column.
			Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' @babyID is bound to no row column, so the caller must set its Value before calling
			' Fill.
			Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyID", System.Data.SqlDbType.UniqueIdentifier, 16))
			'
			'cmdInsert
			'
			Me.cmdInsert.CommandText = "[procAmplificationInsert]"
			Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdInsert.Connection = Me.cnn
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' Each insert parameter names a source column, so for every added row the adapter
			' copies that row's current value in. @id therefore comes from the client row and is
			' not generated by this code.
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
			' For variable-length strings, Size caps what is sent: 1 character for ear, 64 for
			' manufacturer, and 40 each for model and serial numbers.
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.UniqueIdentifier, 16, "type"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@style", System.Data.SqlDbType.UniqueIdentifier, 16, "style"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_fitted", System.Data.SqlDbType.DateTime, 8, "date_fitted"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@discontinued_date", System.Data.SqlDbType.DateTime, 8, "discontinued_date"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manufacturer", System.Data.SqlDbType.VarChar, 64, "manufacturer"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@model_number", System.Data.SqlDbType.VarChar, 40, "model_number"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@serial_number", System.Data.SqlDbType.VarChar, 40, "serial_number"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warranty_date", System.Data.SqlDbType.DateTime, 8, "warranty_date"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_of_purchase", System.Data.SqlDbType.DateTime, 8, "date_of_purchase"))
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fitter_id", System.Data.SqlDbType.UniqueIdentifier, 16, "fitter_id"))
			' @processing_type reads a row column named processing_type. That column is not among
			' the mapped columns above, so it must exist on the DataTable when Update runs.
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@processing_type", System.Data.SqlDbType.UniqueIdentifier, 16, "processing_type"))
			' Insert sends no change_datetime, unlike the update command. change_user_id is
			' NVarChar, capped at 30 characters.
			Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
			'
			'cmdUpdate
			'
			Me.cmdUpdate.CommandText = "[procAmplificationUpdate]"
			Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdUpdate.Connection = Me.cnn
			' The update passes every editable mapped column plus change_datetime, all taken from
			' the row's current values.
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' @id uses the row's current value, so changing id in memory changes which record the
			' procedure is given.
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.UniqueIdentifier, 16, "type"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@style", System.Data.SqlDbType.UniqueIdentifier, 16, "style"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_fitted", System.Data.SqlDbType.DateTime, 8, "date_fitted"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@discontinued_date", System.Data.SqlDbType.DateTime, 8, "discontinued_date"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manufacturer", System.Data.SqlDbType.VarChar, 64, "manufacturer"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@model_number", System.Data.SqlDbType.VarChar, 40, "model_number"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@serial_number", System.Data.SqlDbType.VarChar, 40, "serial_number"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warranty_date", System.Data.SqlDbType.DateTime, 8, "warranty_date"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_of_purchase", System.Data.SqlDbType.DateTime, 8, "date_of_purchase"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fitter_id", System.Data.SqlDbType.UniqueIdentifier, 16, "fitter_id"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
			Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@processing_type", System.Data.SqlDbType.UniqueIdentifier, 16, "processing_type"))
			'
			'cmdDelete
			'
			Me.cmdDelete.CommandText = "[procAmplificationDelete]"
			Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
			Me.cmdDelete.Connection = Me.cnn
			Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
			' @id reads the row's Original version because a deleted row has no current values.
			' With the default Current version, the adapter could not read the key of a row marked
			' for deletion.
			Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

			' Registration comes last, after every command is wired, so whatever reads m_Adapters
			' gets a complete adapter under "Amplification".
			m_Adapters.Add("Amplification", sdaAmplification)

		End Sub
	End Class
End Namespace
