Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for user groups. One adapter on four stored procedures, registered under the
    ''' key "procUserGroupList", the table name UserGroupDataSet uses.
    ''' </summary>
    Public Class DacUserGroup
        Inherits DataAccessor
        Protected WithEvents sdaUserGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlInsertCommand1 As SqlCommand
        Protected WithEvents SqlUpdateCommand1 As SqlCommand
        Protected WithEvents SqlDeleteCommand1 As SqlCommand
        Protected WithEvents SqlConnection1 As SqlConnection
#Region " Web Form Designer Generated Code "
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            Me.sdaUserGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            '
            'sdaUserGroup
            '
            Me.sdaUserGroup.DeleteCommand = Me.SqlDeleteCommand1
            ' The adapter's Update runs InsertCommand for each Added row, UpdateCommand for each
            ' Modified row and DeleteCommand for each Deleted row, so all four commands must be
            ' wired before any Update call.
            Me.sdaUserGroup.InsertCommand = Me.SqlInsertCommand1
            Me.sdaUserGroup.SelectCommand = Me.SqlSelectCommand1
            ' Fill names its first result set "Table", so this mapping makes the rows land in
            ' procUserGroupList instead. Each of the four columns keeps its own name.
            Me.sdaUserGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procUserGroupList", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            Me.sdaUserGroup.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procUserGroupList]"
            ' With CommandType.StoredProcedure, CommandText is sent as a procedure name. The
            ' brackets quote that name.
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            ' All four commands share SqlConnection1. When that connection is closed, Fill and
            ' Update open it and close it again themselves.
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' The ReturnValue parameter picks up the procedure's integer RETURN status after it
            ' runs. Precision 10 and scale 0 are just the Int metadata.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Unlike the other commands, this @id has no source column, so Fill sends whatever
            ' Value the caller sets beforehand. A Value left as Nothing is not sent at all.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procUserGroupInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' With no row version given, these parameters read each row's Current values. Every
            ' Added row sends all four columns as the row holds them.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            ' A size on a variable-length parameter caps what is sent. A 60-character description
            ' goes out as its first 50 characters, and change_user_id is capped at 30.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
            ' change_datetime and change_user_id are read from the row like any other column, so
            ' the row must already carry them when Update runs.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procUserGroupModify]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @id here reads the Current version. If a row's id has been edited, the procedure
            ' gets the new id, not the one the row was loaded with.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procUserGroupDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete reads @id from DataRowVersion.Original because a row in the Deleted state has
            ' no Current version, and reading Current from it would throw.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("procUserGroupList", sdaUserGroup)
        End Sub
#End Region
    End Class
End Namespace
