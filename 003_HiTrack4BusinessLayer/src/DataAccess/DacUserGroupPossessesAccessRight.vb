Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for the access rights a user group holds. One adapter on four stored procedures,
    ''' registered under the key "User_Group_Possesses_Access_Right".
    ''' </summary>
    Public Class DacUserGroupPossessesAccessRight
        Inherits DataAccessor
        ''' <summary>
        ''' Handles the table of access rights held by each user group. WithEvents lets a handler be
        ''' attached with Handles, for example to the adapter's RowUpdating or RowUpdated events. At
        ''' the end of the constructor the adapter is stored in m_Adapters under the key
        ''' "User_Group_Possesses_Access_Right", which is how code outside this class reaches it.
        ''' </summary>
        Protected WithEvents sdaUserGroupPossessesAccessRight As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlInsertCommand1 As SqlCommand
        Protected WithEvents SqlUpdateCommand1 As SqlCommand
        Protected WithEvents SqlDeleteCommand1 As SqlCommand
        ''' <summary>
        ''' All four commands share this one connection. The constructor only sets its connection
        ''' string. If the connection is closed when the adapter runs Fill or Update, the adapter
        ''' opens it and closes it again afterwards.
        ''' </summary>
        Protected WithEvents SqlConnection1 As SqlConnection
#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' Builds the four stored-procedure commands and attaches them to the adapter. The adapter
        ''' is added to m_Adapters only as the last step, after it is fully set up. Callers pass the
        ''' connection string for the database that holds the procedures.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            Me.sdaUserGroupPossessesAccessRight = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            '
            'sdaUserGroupPossessesAccessRight
            '
            Me.sdaUserGroupPossessesAccessRight.DeleteCommand = Me.SqlDeleteCommand1
            Me.sdaUserGroupPossessesAccessRight.InsertCommand = Me.SqlInsertCommand1
            Me.sdaUserGroupPossessesAccessRight.SelectCommand = Me.SqlSelectCommand1
            ' When an adapter reads the first result set, it names it "Table"; this mapping sends
            ' it to the dataset table "User_Group_Possesses_Access_Right", and each column keeps
            ' its own name. A returned column that is not listed here is still added under its own
            ' name, because the default missing-mapping action is Passthrough.
            Me.sdaUserGroupPossessesAccessRight.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "User_Group_Possesses_Access_Right", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("user_group_id", "user_group_id"), New System.Data.Common.DataColumnMapping("access_right_id", "access_right_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            Me.sdaUserGroupPossessesAccessRight.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procUserGroupPossessesAccessRightList]"
            ' StoredProcedure makes SqlClient treat CommandText as the name of a procedure, and it
            ' passes the parameters below by name.
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' Catches the integer the procedure returns. Nothing in this class reads it; a caller
            ' has to look at Parameters("@RETURN_VALUE").Value after the command runs.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Neither select filter has a source column, so no row supplies their values. A caller
            ' has to set them on SelectCommand before calling Fill.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@access_right_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procUserGroupPossessesAccessRightInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Insert parameters read each added row's Current value of the named column. This is
            ' the default source version for this constructor overload.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_group_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@access_right_id", System.Data.SqlDbType.UniqueIdentifier, 16, "access_right_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procUserGroupPossessesAccessRightModify]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Update parameters also read Current values, and no Original key values are sent. If
            ' a key column of a row is changed, the procedure receives the new key values, not the
            ' old ones.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_group_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@access_right_id", System.Data.SqlDbType.UniqueIdentifier, 16, "access_right_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procUserGroupPossessesAccessRightDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete reads the Original version because a deleted row no longer has a Current
            ' version, and reading Current from a deleted row throws. Both key columns are sent so
            ' the procedure can identify the row.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "user_group_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@access_right_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "access_right_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("User_Group_Possesses_Access_Right", sdaUserGroupPossessesAccessRight)
        End Sub
#End Region
    End Class
End Namespace
