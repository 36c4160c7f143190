' Builds a data accessor that moves Risk_Indicator rows between a DataSet and the database through
' four stored procedures. The constructor points one SqlDataAdapter at a list, an insert, a modify
' and a delete command, and all four share one connection. The first result set is mapped onto a
' DataTable named Risk_Indicator. Inserted and modified rows send their current column values,
' while deletes send the row's original id. The adapter is then registered in the inherited
' adapter collection under that same table name, so the collection can find it by that key.
Imports System.Data.SqlClient

Namespace DataAccess
Public Class DacRiskIndicator
    Inherits DataAccessor


    '''<summary>
    '''This constructor is used to initialize the class with all the
    '''required data adapters, connection, and command objects.
    '''</summary>
    Public Sub New(ByVal ConnectionString As String)
        ' The fields below are created by their New initializers after MyBase.New returns and
        ' before the next line runs, so the adapter, the commands and the connection already exist
        ' when they are wired up here.
        MyBase.New()

        'Initialize all data adapters for the connection.
        'Call each adapter's TableMapping method to map columns and table in the database
        'to the columns and table in the dataset.
        sdaRiskIndicator.DeleteCommand = Me.cmdDelete
        sdaRiskIndicator.InsertCommand = Me.cmdInsert
        sdaRiskIndicator.SelectCommand = Me.cmdList
        ' Fill names its first result set "Table", so this mapping sends those rows into the
        ' Risk_Indicator DataTable; every listed column keeps its database name.
        Me.sdaRiskIndicator.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Indicator", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("label", "label"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("risk_level", "risk_level"), New System.Data.Common.DataColumnMapping("default_value", "default_value"), New System.Data.Common.DataColumnMapping("required", "required"), New System.Data.Common.DataColumnMapping("auto_fill_condition", "auto_fill_condition"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        sdaRiskIndicator.UpdateCommand = Me.cmdModify

        'Initialize all command objects.
        'set each command objects connection, commandtext, 
        'command type and data and connection parameters.
        Me.cmdList.CommandText = "[procRiskIndicatorList]"
        Me.cmdList.CommandType = CommandType.StoredProcedure
        Me.cmdList.Connection = Me.cnn
        ' The ReturnValue direction makes this parameter receive the procedure's integer return
        ' code after execution; it carries no input, and each command repeats it.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' This parameter has no source column and no value, so a caller must set @group_id on
        ' cmdList before Fill; a parameter whose Value is Nothing is not sent to the procedure at
        ' all.
        Me.cmdList.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procRiskIndicatorInsert]"
        Me.cmdInsert.CommandType = CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' A parameter built with a source column name is filled from that column of each row when
        ' Update runs the insert, so every new row supplies its own id.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@label", System.Data.SqlDbType.VarChar, 64, "label"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.NVarChar, 50, "description"))
        ' TinyInt holds 0 to 255, so a list_order of 300 fails conversion when the row is sent;
        ' risk_level has the same range.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "list_order", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.NVarChar, 50, "visibility"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@risk_level", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "risk_level", System.Data.DataRowVersion.Current, Nothing))
        ' With Size 1, a longer string is cut to its first character, so "Yes" would be sent as
        ' "Y"; the required column below works the same way.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@default_value", System.Data.SqlDbType.VarChar, 1, "default_value"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@required", System.Data.SqlDbType.VarChar, 1, "required"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@auto_fill_condition", System.Data.SqlDbType.VarChar, 255, "auto_fill_condition"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        ' Both change columns are read from the row itself, and nothing in this class stamps the
        ' time or user, so the procedure receives whatever the DataSet holds.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdModify
        '
        Me.cmdModify.CommandText = "[procRiskIndicatorModify]"
        Me.cmdModify.CommandType = CommandType.StoredProcedure
        Me.cmdModify.Connection = Me.cnn
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' These parameters leave SourceVersion at Current, so if a row's id was edited in the
        ' DataSet, the modify procedure receives the edited id.
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@label", System.Data.SqlDbType.VarChar, 64, "label"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.NVarChar, 50, "description"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "list_order", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.NVarChar, 50, "visibility"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@risk_level", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "risk_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@default_value", System.Data.SqlDbType.VarChar, 1, "default_value"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@required", System.Data.SqlDbType.VarChar, 1, "required"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@auto_fill_condition", System.Data.SqlDbType.VarChar, 255, "auto_fill_condition"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procRiskIndicatorDelete]"
        Me.cmdDelete.CommandType = CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' SourceVersion Original makes @id the key as it was last read from the database, so the
        ' procedure targets the stored row even if the id was changed before deletion.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        'The ConnectionString property is set here so that both the cnn
        'has the same connection string.
        cnn.ConnectionString = ConnectionString

        'The HCAdapters object is created with the adapters.
        'This object is the key to common dataset changes because it has adapters for each table and database table.
        'Each DAC has only one HCAdapters, therefore it contains adapters for all dataset tables and 
        'database tables that are in the dataset.
        m_Adapters.Add("Risk_Indicator", sdaRiskIndicator)
    End Sub

#Region " Data Access Methods | Generated "
    ''' <summary>
    ''' Protected WithEvents lets a derived class replace these commands or handle the adapter's
    ''' RowUpdating and RowUpdated events.
    ''' </summary>
    Protected WithEvents sdaRiskIndicator As New System.Data.SqlClient.SqlDataAdapter
    Protected WithEvents cmdList As New System.Data.SqlClient.SqlCommand
    Protected WithEvents cmdInsert As New System.Data.SqlClient.SqlCommand
    Protected WithEvents cmdModify As New System.Data.SqlClient.SqlCommand
    Protected WithEvents cmdDelete As New System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' All four commands hold this one connection object, so the connection string set near the end
    ''' of the constructor reaches each of them; the adapter opens a closed connection for Fill or
    ''' Update and closes it again afterwards.
    ''' </summary>
    Protected WithEvents cnn As New System.Data.SqlClient.SqlConnection

#End Region

End Class
End Namespace
