' Builds the ADO.NET objects for two tables that link letter templates to merge fields. One
' adapter runs select, insert, update and delete stored procedures for
' Merge_Fields_for_Letter_Templates_Custom, and a second, select-only adapter reads
' Letter_Merge_Fields. All five commands share one SqlConnection whose string comes in through the
' constructor. The constructor creates every object first, then wires commands to adapters, adds
' parameters, sets the connection string, and finally registers both adapters in the inherited
' m_Adapters collection under their DataSet table names. Option Strict Off permits late binding
' and implicit narrowing conversions in this file.
Option Strict Off
Option Explicit On
Imports System.data.sqlClient
Namespace DataAccess
Partial Public Class DacMergeFieldsForLetterTemplates
    Inherits DataAccessor
	
	''' <summary>
	''' WithEvents lets handlers elsewhere in the partial class hook adapter and command events such
	''' as RowUpdated, and Friend makes these objects reachable from the rest of the assembly.
	''' </summary>
	Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlDataAdapter2 As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
	''' <summary>
	''' Every command below runs on this one connection. Nothing here opens it, so each adapter
	''' opens and closes it around a Fill or Update whenever it finds it closed.
	''' </summary>
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	
	Public Sub New(ByVal ConnectionString as String)
		MyBase.New()

		' All objects are created before any wiring, because the assignments that follow refer to
		' each other and would otherwise dereference Nothing.
		Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
		Me.SqlDataAdapter2 = New System.Data.SqlClient.SqlDataAdapter()
		Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
		' 
		' SqlDataAdapter1
		' 
		Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
		Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
		Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
		' Fill names the first result set Table by default, and this mapping renames it so rows
		' land in Merge_Fields_for_Letter_Templates_Custom. Update uses the same mapping to find
		' source columns. The column mappings are one to one, so template_id stays template_id.
		Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() { New System.Data.Common.DataTableMapping("Table", "Merge_Fields_for_Letter_Templates_Custom", New System.Data.Common.DataColumnMapping() { New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("template_id", "template_id"), New System.Data.Common.DataColumnMapping("merge_field_id", "merge_field_id"), New System.Data.Common.DataColumnMapping("merge_field_position", "merge_field_position")})})
		Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
		' 
		' SqlSelectCommand1
		' 
		Me.SqlSelectCommand1.CommandText = "[procMergeFieldsForLetterTemplatesSelect]"
		Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand1.Connection = Me.SqlConnection1
		' Captures the integer the procedure returns; a ReturnValue parameter is read after
		' execution and never sent. The select has no other parameter, so it returns whatever the
		' procedure yields when called without a filter.
		Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' 
		' SqlInsertCommand1
		' 
		Me.SqlInsertCommand1.CommandText = "[procMergeFieldsForLetterTemplatesInsert]"
		Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlInsertCommand1.Connection = Me.SqlConnection1
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' Each of these parameters takes its value from the named source column of the row being
		' saved, in its Current version. An added row therefore sends its id, template_id,
		' merge_field_id and merge_field_position exactly as they stand in the DataTable,
		' including a client-side Guid for id.
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@template_id", System.Data.SqlDbType.UniqueIdentifier, 16, "template_id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_field_id", System.Data.SqlDbType.UniqueIdentifier, 16, "merge_field_id"))
		Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_field_position", System.Data.SqlDbType.Int, 4, "merge_field_position"))
		' 
		' SqlUpdateCommand1
		' 
		Me.SqlUpdateCommand1.CommandText = "[procMergeFieldsForLetterTemplatesUpdate]"
		Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' The first four update parameters carry the edited (Current) values, in the same order
		' and types as the insert.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@template_id", System.Data.SqlDbType.UniqueIdentifier, 16, "template_id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_field_id", System.Data.SqlDbType.UniqueIdentifier, 16, "merge_field_id"))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_field_position", System.Data.SqlDbType.Int, 4, "merge_field_position"))
		' The @Original_ parameters read DataRowVersion.Original, meaning the values the row had
		' when filled or last accepted, so the procedure gets both the old and the new state. For
		' example, if id was edited, @id and @Original_id differ.
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "id", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_merge_field_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "merge_field_id", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_merge_field_position", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "merge_field_position", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_template_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "template_id", System.Data.DataRowVersion.Original, Nothing))
		' 
		' SqlDeleteCommand1
		' 
		Me.SqlDeleteCommand1.CommandText = "[procMergeFieldsForLetterTemplatesDelete]"
		Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
		' Only Original values are passed, because a deleted DataRow no longer has a Current
		' version and reading one would throw.
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "id", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_merge_field_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "merge_field_id", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_merge_field_position", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "merge_field_position", System.Data.DataRowVersion.Original, Nothing))
		Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_template_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, (CType(0, Byte)), (CType(0, Byte)), "template_id", System.Data.DataRowVersion.Original, Nothing))
		' 
		' SqlDataAdapter2
		' 
		Me.SqlDataAdapter2.SelectCommand = Me.SqlSelectCommand2
		' Letter_Merge_Fields is load-only through this adapter, since no insert, update or delete
		' command is attached. Calling Update with pending changes on that table raises an
		' exception.
		Me.SqlDataAdapter2.TableMappings.AddRange(New System.Data.Common.DataTableMapping() { New System.Data.Common.DataTableMapping("Table", "Letter_Merge_Fields", New System.Data.Common.DataColumnMapping() { New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("merge_field", "merge_field"), New System.Data.Common.DataColumnMapping("merge_field_desc", "merge_field_desc"), New System.Data.Common.DataColumnMapping("belongs_to_group", "belongs_to_group")})})
		' 
		' SqlSelectCommand2
		' 
		Me.SqlSelectCommand2.CommandText = "[procLetterMergeFieldsSelect]"
		Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand2.Connection = Me.SqlConnection1
		Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, (CType(0, Byte)), (CType(0, Byte)), "", System.Data.DataRowVersion.Current, Nothing))
        ' Setting the string last is harmless because the connection is never opened during
        ' construction; it only has to be set before the first Fill or Update.
        SqlConnection1.ConnectionString = ConnectionString
		' The keys equal the mapped DataSet table names, so the table a caller works with also
		' names the adapter that loads and saves it.
		m_Adapters.Add("Merge_Fields_for_Letter_Templates_Custom", SqlDataAdapter1)
		m_Adapters.Add("Letter_Merge_Fields", SqlDataAdapter2)
		
	End Sub
End Class
End Namespace
