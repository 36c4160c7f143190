' Maps a parameters table to four stored procedures through one SqlDataAdapter so that the
' DataAccessor base can fill and save it by name. The constructor creates the adapter, its Select,
' Insert, Update and Delete commands and a connection, points every command at that one
' connection, and registers the adapter under HTParameter. Fill runs procHTParameterList with
' @code, and Update sends added, changed and deleted rows to the insert, update and delete
' procedures, matching parameters to DataTable columns by name.
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacHTParameter
    Inherits DataAccessor
    ''' <summary>
    ''' Protected WithEvents fields let subclasses reach or replace the adapter, commands and
    ''' connection and handle their events with Handles clauses.
    ''' </summary>
    Protected WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Protected WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    Public Sub New(ByVal ConnectionString As String)
        ' MyBase.New runs first, before the field setup below and before the inherited m_Adapters
        ' is used at the end.
        MyBase.New()

        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection

        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        ' Results read under the default source name Table land in a DataTable named
        ' procHTParameterList, and each column keeps its own name, so code reading the filled
        ' DataSet must use that table name rather than HTParameter.
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procHTParameterList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("system_wide_default", "system_wide_default"), New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("task_area", "task_area"), New System.Data.Common.DataColumnMapping("param_name", "param_name"), New System.Data.Common.DataColumnMapping("task", "task"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("site_settable", "site_settable"), New System.Data.Common.DataColumnMapping("user_settable", "user_settable"), New System.Data.Common.DataColumnMapping("group_settable", "group_settable"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procHTParameterList]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        ' No connection is opened here; SqlDataAdapter opens a closed connection for Fill or
        ' Update and closes it again afterwards.
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        ' The return value parameter has an empty source column, so the procedure's return code is
        ' never written into a row; it can only be read from this parameter after the call.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' @code has no source column and no value yet, so the caller must set it before Fill,
        ' since the adapter supplies nothing for it.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procHTParameterInsert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Each insert parameter names its DataTable column, so for every Added row Update copies
        ' that row's current value; strings longer than the stated size, such as 2000 for
        ' system_wide_default, are cut to that size when sent.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_wide_default", System.Data.SqlDbType.VarChar, 2000, "system_wide_default"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@task_area", System.Data.SqlDbType.VarChar, 256, "task_area"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@param_name", System.Data.SqlDbType.VarChar, 32, "param_name"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@task", System.Data.SqlDbType.VarChar, 64, "task"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
        ' The three settable flags are sent as NVarChar(50) text, whatever the row holds.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@site_settable", System.Data.SqlDbType.NVarChar, 50, "site_settable"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_settable", System.Data.SqlDbType.NVarChar, 50, "user_settable"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_settable", System.Data.SqlDbType.NVarChar, 50, "group_settable"))
        ' change_datetime and change_user_id also come from the row, so the row must carry them
        ' before Update; nothing in this class sets them.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procHTParameterUpdate]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Update mirrors Insert parameter for parameter and uses Current values, including @code,
        ' so changing a row's code sends the new code rather than the one it was loaded with.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_wide_default", System.Data.SqlDbType.VarChar, 2000, "system_wide_default"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@task_area", System.Data.SqlDbType.VarChar, 256, "task_area"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@param_name", System.Data.SqlDbType.VarChar, 32, "param_name"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@task", System.Data.SqlDbType.VarChar, 64, "task"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@site_settable", System.Data.SqlDbType.NVarChar, 50, "site_settable"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_settable", System.Data.SqlDbType.NVarChar, 50, "user_settable"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_settable", System.Data.SqlDbType.NVarChar, 50, "group_settable"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procHTParameterDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Delete uses the Original row version because a Deleted row has no Current values; the
        ' code the row had when loaded identifies the row to remove.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = ConnectionString

        ' The adapter is stored in the inherited m_Adapters under the key HTParameter, only after
        ' all its commands and mappings are set.
        Me.m_Adapters.Add("HTParameter", Me.SqlDataAdapter1)
    End Sub

End Class
End Namespace
