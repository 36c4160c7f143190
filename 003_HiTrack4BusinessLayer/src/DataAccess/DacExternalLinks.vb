' Builds one SqlDataAdapter that loads and saves external link rows through stored procedures, and
' registers it with the inherited adapter collection. Insert and update both call the same
' procedure with the same parameter list, and each field is bound to a mapped column of the row
' being saved. Select, insert, update and delete all run on one SqlConnection. The select
' command's only parameter has no source column, so the caller must set its value before filling.
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common

Namespace DataAccess
''' <summary>
''' Has no methods of its own: everything is set up in the constructor, and the base class owns the
''' adapter collection that callers use.
''' </summary>
Public Class DacExternalLinks : Inherits DataAccessor

#Region "Private Class Member Variables"

    ''' <summary>
    ''' Not returned directly. Callers reach it through m_Adapters under the key
    ''' "procExternalLinkSelect".
    ''' </summary>
    Private _adapter As SqlDataAdapter
    ''' <summary>
    ''' Every command is created on this one connection object, which is also the one made before
    ''' the session variables are set.
    ''' </summary>
    Private _connection As SqlConnection
	''' <summary>
	''' The insert and update commands are kept separate even though they name the same procedure. A
	''' DataAdapter needs both slots filled to save added rows and modified rows.
	''' </summary>
	Private _commandinsert As SqlCommand
	Private _commandupdate As SqlCommand
	Private _commandselect As SqlCommand
	Private _commanddelete As SqlCommand

#End Region

#Region "Class Constructor"

    ''' <summary>
    ''' connect is the connection string. user_name and timeout are passed only to
    ''' SetSessionVariables. The user id sent on insert and update comes from each row's
    ''' change_user_id column instead.
    ''' </summary>
    Public Sub New(ByVal connect As String, ByVal user_name As String, ByVal timeout As Short)
		_connection = New SqlConnection(connect)
		_adapter = New SqlDataAdapter
		' Both commands call procExternalLinkInsertUpdate, so the procedure itself must tell a new
		' link from an existing one, presumably by @id.
		_commandinsert = New SqlCommand("dbo.procExternalLinkInsertUpdate", _connection)
		_commandupdate = New SqlCommand("dbo.procExternalLinkInsertUpdate", _connection)
		_commandselect = New SqlCommand("dbo.procExternalLinkSelect", _connection)
		_commanddelete = New SqlCommand("dbo.procExternalLinkDelete", _connection)

        ' Assign commands to the adapter
		_adapter.SelectCommand = _commandselect  
		' During Update, the adapter sends Added rows to InsertCommand, Modified rows to
		' UpdateCommand and Deleted rows to DeleteCommand.
		_adapter.InsertCommand = _commandinsert
		_adapter.UpdateCommand = _commandupdate
        _adapter.DeleteCommand = _commanddelete

		' Assign session variables to new connection
		SetSessionVariables(user_name, timeout)

		' Now all the table mappings (only need one)
		Dim tableMap As DataTableMapping = New DataTableMapping
		' Fill names an unnamed result set "Table". This mapping sends it into the DataSet table
		' "procExternalLinkSelect", which is the same name used as the adapter key below.
		tableMap.SourceTable = "Table"
		tableMap.DataSetTable = "procExternalLinkSelect"
		' Each column maps to the same name. The list documents the expected shape of the select
		' result and of the rows passed back for saving.
		tableMap.ColumnMappings.Add("ID", "ID")
		tableMap.ColumnMappings.Add("Link_Name", "Link_Name")
		tableMap.ColumnMappings.Add("Link_URL", "Link_URL")
		tableMap.ColumnMappings.Add("Baby_ID_Parameter_Name", "Baby_ID_Parameter_Name")
		tableMap.ColumnMappings.Add("Additional_parameters", "Additional_parameters")
		tableMap.ColumnMappings.Add("g_or_f_id", "g_or_f_id")
        tableMap.ColumnMappings.Add("change_datetime", "change_datetime")
		tableMap.ColumnMappings.Add("change_user_id", "change_user_id")
		tableMap.ColumnMappings.Add("list_order", "list_order")

		' This is the only mapping added, because the select procedure is expected to return a
		' single result set.
		_adapter.TableMappings.Add(tableMap)

		' Setup the Delete command
		_commanddelete.CommandType = CommandType.StoredProcedure
		' This parameter has no source column. After execution it holds the procedure's return
		' code, and it is never written back into the row.
		_commanddelete.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, 10, 0, Nothing, DataRowVersion.Current, False, Nothing, "", "", ""))
		' The delete procedure receives only the row's ID, so rows must carry their ID column to
		' be deleted.
		_commanddelete.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, 0, 0, "ID", DataRowVersion.Current, False, Nothing, "", "", ""))

		' Setup the select commands
		_commandselect.CommandType = CommandType.StoredProcedure

		' It has no source column or direction set, so it is an input that Fill sends exactly as
		' the caller left its Value.
		_commandselect.Parameters.Add(New SqlParameter("@g_or_f_id", SqlDbType.UniqueIdentifier, 16))

		' Setup the new insert command
		_commandinsert.CommandType = CommandType.StoredProcedure
		' The parameter order below matches the update command exactly, so both calls reach the
		' shared procedure in the same shape.
		_commandinsert.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, 10, 0, Nothing, DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, 10, 0, "ID", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@link_name", SqlDbType.VarChar, 100, ParameterDirection.Input, 0, 0, "Link_Name", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@Link_URL", SqlDbType.VarChar, 400, ParameterDirection.Input, 0, 0, "Link_URL", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@Baby_ID_Parameter_Name", SqlDbType.VarChar, 50, ParameterDirection.Input, 0, 0, "Baby_ID_Parameter_Name", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@Additional_parameters", SqlDbType.VarChar, 100, ParameterDirection.Input, 0, 0, "Additional_parameters", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandinsert.Parameters.Add(New SqlParameter("@g_or_f_id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, 0, 0, "g_or_f_id", DataRowVersion.Current, False, Nothing, "", "", ""))
		' This is bound to the row's change_user_id column. Callers must fill it on each row
		' before Update.
		_commandinsert.Parameters.Add(New SqlParameter("@change_user_id", SqlDbType.NVarChar, 30, ParameterDirection.Input, 0, 0, "change_user_id", DataRowVersion.Current, False, Nothing, "", "", ""))
		' list_order comes from the row, so ordering is whatever the caller stored there.
		_commandinsert.Parameters.Add(New SqlParameter("@list_order", SqlDbType.Int, 4, ParameterDirection.Input, 10, 0, "list_order", DataRowVersion.Current, False, Nothing, "", "", ""))

		' Setup the update command
		_commandupdate.CommandType = CommandType.StoredProcedure
		_commandupdate.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, 10, 0, Nothing, DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 4, ParameterDirection.Input, 10, 0, "ID", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@link_name", SqlDbType.VarChar, 100, ParameterDirection.Input, 0, 0, "Link_Name", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@Link_URL", SqlDbType.VarChar, 400, ParameterDirection.Input, 0, 0, "Link_URL", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@Baby_ID_Parameter_Name", SqlDbType.VarChar, 50, ParameterDirection.Input, 0, 0, "Baby_ID_Parameter_Name", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@Additional_parameters", SqlDbType.VarChar, 100, ParameterDirection.Input, 0, 0, "Additional_parameters", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@g_or_f_id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, 0, 0, "g_or_f_id", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@change_user_id", SqlDbType.NVarChar, 30, ParameterDirection.Input, 0, 0, "change_user_id", DataRowVersion.Current, False, Nothing, "", "", ""))
		_commandupdate.Parameters.Add(New SqlParameter("@list_order", SqlDbType.Int, 4, ParameterDirection.Input, 10, 0, "list_order", DataRowVersion.Current, False, Nothing, "", "", ""))

		' Add the finished adapters to the adapter collection
		m_Adapters.Add("procExternalLinkSelect", _adapter)

	End Sub

#End Region

End Class
End Namespace
