' Builds a SqlDataAdapter that moves Risk_Indicator_Group rows between a DataSet and four stored
' procedures: one list procedure for filling, and insert, modify and remove procedures for
' updating. The constructor creates the adapter, its four commands and one connection, and points
' every command at that connection. It maps the returned columns onto same-named DataTable columns
' and binds each update parameter to a row column, so the adapter can copy values row by row. The
' finished adapter is added to the inherited m_Adapters collection, keyed by the table name.
Namespace DataAccess

Public Class DacRiskIndicatorGroup
    Inherits DataAccessor

    ''' <summary>
    ''' Adapter that runs the four commands below; the constructor puts each one in its Select,
    ''' Insert, Update or Delete slot.
    ''' </summary>
    Protected WithEvents sdaRiskIndicatorGroup As SqlClient.SqlDataAdapter
    Protected WithEvents cmdList As SqlClient.SqlCommand
    Protected WithEvents cmdInsert As SqlClient.SqlCommand
    Protected WithEvents cmdModify As SqlClient.SqlCommand
    Protected WithEvents cmdDelete As SqlClient.SqlCommand
    ''' <summary>
    ''' Single connection shared by all four commands. A DataAdapter opens and closes it around Fill
    ''' or Update when it finds it closed.
    ''' </summary>
    Protected WithEvents cnn As SqlClient.SqlConnection

    ''' <summary>
    ''' ConnectionString is only stored on the connection and nothing is opened here, so a bad
    ''' string fails later, on the adapter's first use.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        '---------------------------------------------------------------------------------------------------'
        ' sda Adapter
        '---------------------------------------------------------------------------------------------------'
        Me.sdaRiskIndicatorGroup = New SqlClient.SqlDataAdapter
        Me.cmdList = New SqlClient.SqlCommand
        Me.cmdInsert = New SqlClient.SqlCommand
        Me.cmdModify = New SqlClient.SqlCommand
        Me.cmdDelete = New SqlClient.SqlCommand
        Me.cnn = New SqlClient.SqlConnection

        '
        'sdaRiskIndicatorGroup
        '
        Me.sdaRiskIndicatorGroup.DeleteCommand = Me.cmdDelete
        Me.sdaRiskIndicatorGroup.InsertCommand = Me.cmdInsert
        Me.sdaRiskIndicatorGroup.SelectCommand = Me.cmdList
        ' Fill names its first result set "Table". This mapping renames it to Risk_Indicator_Group
        ' and maps the seven returned columns to DataTable columns of the same name, so the filled
        ' table has the columns the insert and modify parameters read by source column.
        Me.sdaRiskIndicatorGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Indicator_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("label", "label"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id")})})
        Me.sdaRiskIndicatorGroup.UpdateCommand = Me.cmdModify
        '
        'cmdList
        '
        Me.cmdList.CommandText = "[procRiskIndicatorGroupList]"
        ' Run as a stored procedure, so CommandText holds only the bracketed procedure name and
        ' parameters are bound by name.
        Me.cmdList.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdList.Connection = Me.cnn
        ' Receives the procedure's integer return code after execution; precision 10 and scale 0
        ' fit a 32-bit int. Every command below gets the same parameter.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' No source column is given, so the adapter never fills this filter from a row; its Value
        ' must be assigned on cmdList before a fill.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procRiskIndicatorGroupInsert]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' These parameters name a source column, so for each Added row the adapter copies that
        ' column's Current value in, e.g. the row's id GUID into @id.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@label", System.Data.SqlDbType.VarChar, 64, "label"))
        ' TinyInt holds 0 to 255, so a list_order outside that range can't be sent; precision 3
        ' matches its three digits.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "list_order", System.Data.DataRowVersion.Current, Nothing))

        ' The Size values cap what is sent: description at 50, label at 64 and change_user_id at
        ' 30 characters. A longer string value is truncated to that size by the parameter.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.NVarChar, 50, "description"))
        ' change_datetime and change_user_id are read from the row like the other columns, so the
        ' row must already carry them when Update runs.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))

        '
        'cmdModify
        '
        Me.cmdModify.CommandText = "[procRiskIndicatorGroupModify]"
        Me.cmdModify.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdModify.Connection = Me.cnn
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Modify finds the row by its Current id. facility_id has no parameter here, so the
        ' procedure receives no facility value on update.
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))

        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@label", System.Data.SqlDbType.VarChar, 64, "label"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "list_order", System.Data.DataRowVersion.Current, Nothing))

        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.NVarChar, 50, "description"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))


        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procRiskIndicatorGroupRemove]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Delete reads the Original version of id because a Deleted row has no Current version.
        ' The key sent is therefore the one the row had when it was loaded or last accepted.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        '
        'cnn
        '
        Me.cnn.ConnectionString = ConnectionString
        '-----------------------------------------------------------------------------------------------'

        Me.m_Adapters.Add("Risk_Indicator_Group", Me.sdaRiskIndicatorGroup)

    End Sub
End Class

End Namespace
