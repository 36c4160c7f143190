' Wires a SqlDataAdapter to four stored procedures that list, insert, modify and delete rows
' linking a user id to a user group id. All four run over one SqlConnection built from the
' caller's connection string. The constructor, the only member, builds the commands, binds them to
' the adapter and the connection, maps the adapter's default result table onto
' HT_User_In_User_Group, and then registers the adapter in the inherited m_Adapters collection
' under that same name. Callers set the select parameters before Fill, and the adapter sends each
' changed row to the insert, modify or delete procedure according to its row state.
Imports System.Data.SqlClient

Namespace DataAccess

    ''' <summary>
    ''' Holds no logic beyond its constructor; everything is set up once and then used through the
    ''' adapter, either via these fields or via the m_Adapters entry.
    ''' </summary>
    Public Class DacHTUserInUserGroup
        Inherits DataAccessor

        ''' <summary>
        ''' The fields are Protected, so derived classes can reach the adapter and its commands
        ''' directly and not only through the m_Adapters key.
        ''' </summary>
        Protected WithEvents sdaHTUserInUserGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlInsertCommand1 As SqlCommand
        Protected WithEvents SqlUpdateCommand1 As SqlCommand
        Protected WithEvents SqlDeleteCommand1 As SqlCommand
        ''' <summary>
        ''' Shared by all four commands; its connection string is assigned near the end of the
        ''' constructor, which works because each command holds a reference to this same object.
        ''' </summary>
        Protected WithEvents SqlConnection1 As SqlConnection

#Region " Web Form Designer Generated Code "

        ''' <summary>
        ''' The connection is not opened here; the string is only stored on SqlConnection1 for later
        ''' use by the adapter.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()

            '
            'sdaHTUserInUserGroup
            '
            Me.sdaHTUserInUserGroup = New SqlDataAdapter()
            Me.SqlSelectCommand1 = New SqlCommand()
            Me.SqlInsertCommand1 = New SqlCommand()
            Me.SqlUpdateCommand1 = New SqlCommand()
            Me.SqlDeleteCommand1 = New SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            Me.sdaHTUserInUserGroup.DeleteCommand = Me.SqlDeleteCommand1
            Me.sdaHTUserInUserGroup.InsertCommand = Me.SqlInsertCommand1
            Me.sdaHTUserInUserGroup.SelectCommand = Me.SqlSelectCommand1
            ' Fill names its first result set "Table" by default; this mapping renames it
            ' HT_User_In_User_Group and keeps the four column names unchanged, so a DataSet filled
            ' here and later passed to Update uses that table name.
            Me.sdaHTUserInUserGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HT_User_In_User_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ht_user_id", "ht_user_id"), New System.Data.Common.DataColumnMapping("user_group_id", "user_group_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            Me.sdaHTUserInUserGroup.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procHTUserInUserGroupList]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' Receives the procedure's RETURN status after execution; nothing in this class reads
            ' it.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The select parameters have no source column, so the adapter never fills them from a
            ' row; the caller sets their Value before Fill.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procHTUserInUserGroupInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Each insert parameter names its source column with the default Current row version,
            ' so Update copies an added row's present values, including the change audit columns,
            ' into the call.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "ht_user_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_group_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procHTUserInUserGroupModify]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Modify passes only the Current values of both id columns and no Original values, so
            ' editing either id in a DataRow sends the new pair rather than the pair the row was
            ' loaded with.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "ht_user_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_group_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procHTUserInUserGroupDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete reads the Original row version because a row marked Deleted has no Current
            ' values; both keys therefore come from what the row held when it was loaded or last
            ' accepted.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ht_user_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "user_group_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("HT_User_In_User_Group", sdaHTUserInUserGroup)

        End Sub

#End Region

    End Class


End Namespace
