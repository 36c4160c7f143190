' Maps the user table to four stored procedures through one SqlDataAdapter and registers it with
' the DataAccessor base under HTUser. The constructor points every command at a single connection,
' maps the default result table to HT_User, and binds insert and update parameters to the row
' columns of the same names. procHTUserList runs with an @id the caller sets, and procHTUserModify
' also returns an @error_message output. Option Strict On forbids late binding and implicit
' narrowing conversions throughout.
Option Strict On
Option Explicit On 

Imports System.Data
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacHTUser

    Inherits DataAccessor

    Friend sdaHTUser As System.Data.SqlClient.SqlDataAdapter
    Friend SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' One connection serves all four commands; the adapter opens it and closes it again around
    ''' each Fill or Update when it is closed.
    ''' </summary>
    Friend cnn As System.Data.SqlClient.SqlConnection


    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        Me.sdaHTUser = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.cnn = New System.Data.SqlClient.SqlConnection()

        '
        'sdaHTUser
        '
        Me.sdaHTUser.DeleteCommand = Me.SqlDeleteCommand1
        Me.sdaHTUser.InsertCommand = Me.SqlInsertCommand1
        Me.sdaHTUser.SelectCommand = Me.SqlSelectCommand1
        ' The default source table Table is renamed HT_User on Fill, and every column, including
        ' password and known_to_site_id, keeps its own name.
        Me.sdaHTUser.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HT_User", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("username", "username"), New System.Data.Common.DataColumnMapping("password", "password"), New System.Data.Common.DataColumnMapping("password_expiration_date", "password_expiration_date"), New System.Data.Common.DataColumnMapping("days_to_expire", "days_to_expire"), New System.Data.Common.DataColumnMapping("active", "active"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("known_to_site_id", "known_to_site_id")})})
        Me.sdaHTUser.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "[procHTUserList]"
        Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.cnn
        ' The return value is not mapped to any column and remains only on this parameter after
        ' the call.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' @id has no source column, so the adapter never fills it; its Value must be set before
        ' Fill.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procHTUserInsert]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.cnn
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@username", System.Data.SqlDbType.VarChar, 20, "username"))
        ' The password column is sent as VarChar(128) exactly as the row holds it; nothing in this
        ' class changes it.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@password", System.Data.SqlDbType.VarChar, 128, "password"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@password_expiration_date", System.Data.SqlDbType.DateTime, 8, "password_expiration_date"))
        ' This overload sets precision 5 and scale 0 for the SmallInt and still reads the Current
        ' value of days_to_expire, so a row value outside the SmallInt range, such as 40000, fails
        ' when sent.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@days_to_expire", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "days_to_expire", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@active", System.Data.SqlDbType.NVarChar, 50, "active"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@known_to_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "known_to_site_id"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procHTUserModify]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.cnn
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Update takes @id from the Current version, so the key it sends is the row's present id.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@username", System.Data.SqlDbType.VarChar, 20, "username"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@password", System.Data.SqlDbType.VarChar, 128, "password"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@password_expiration_date", System.Data.SqlDbType.DateTime, 8, "password_expiration_date"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@days_to_expire", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "days_to_expire", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@active", System.Data.SqlDbType.NVarChar, 50, "active"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@known_to_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "known_to_site_id"))
        ' It is added with Direction set to Output and no source column, so the procedure's
        ' message is never copied into the row; after a multi-row Update, Value holds only the
        ' message from the last row sent.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@error_message", System.Data.SqlDbType.VarChar, 200)).Direction = System.Data.ParameterDirection.Output

        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procHTUserDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.cnn
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Delete takes @id from the Original row version because a Deleted row has no Current
        ' version; the id the row was loaded with identifies the user to delete.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnn
        '
        Me.cnn.ConnectionString = ConnectionString

        ' Stored under HTUser, which differs from the HT_User table name used by the mapping.
        Me.m_Adapters.Add("HTUser", Me.sdaHTUser)
    End Sub

End Class
End Namespace
