Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Data access for a baby's risk evaluations. One adapter runs four stored procedures against the
''' Risk_Evaluations dataset table. It is registered with the base so common dataset updates can
''' reach it.
''' </summary>
Public Class DacRiskEvaluations
    Inherits DataAccessor


    '''<summary>
    '''This constructor is used to initialize the class with all the
    '''required data adapters, connection, and command objects.
    '''</summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        'Initialize all data adapters for the connection.
        'Call each adapter's TableMapping method to map columns and table in the database
        'to the columns and table in the dataset.
        SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
        SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
        SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        ' Fill names the first unnamed result set "Table", and this mapping puts those rows into
        ' Risk_Evaluations. A second result set would arrive as "Table1" and stay unmapped.
        ' Columns keep their database names, so renaming a column means changing it here and in
        ' each parameter's source column.
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Evaluations", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("date_frozen", "date_frozen"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1

        'Initialize all command objects.
        'set each command objects connection, commandtext, 
        'command type and data and connection parameters.
        Me.SqlSelectCommand1.CommandText = "[procRiskIndicatorsList]"
        Me.SqlSelectCommand1.CommandType = CommandType.StoredProcedure
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        ' After the command runs, this parameter holds the procedure's return code. It takes no
        ' value from the row.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' This parameter has no source column, so nothing fills it from a row. Its Value must be
        ' set before each Fill.
        Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procRiskIndicatorsInsert]"
        Me.SqlInsertCommand1.CommandType = CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The insert sends no change_datetime, while the update command does.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_frozen", System.Data.SqlDbType.DateTime, 8, "date_frozen"))
        ' A change_user_id longer than 30 characters is cut to its first 30 before it is sent.
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procRiskIndicatorsModify]"
        Me.SqlUpdateCommand1.CommandType = CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The id is sent at its current version, so if a row's id was edited in the dataset, the
        ' modify targets the new id.
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_frozen", System.Data.SqlDbType.DateTime, 8, "date_frozen"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procRiskIndicatorsDelete]"
        Me.SqlDeleteCommand1.CommandType = CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The Original version means the row is deleted by the id it was loaded with, even if id
        ' was edited afterwards.
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        'The ConnectionString property is set here so that both the SqlConnection1
        'has the same connection string.
        SqlConnection1.ConnectionString = ConnectionString

        'The HCAdapters object is created with the adapters.
        'This object is the key to common dataset changes because it has adapters for each table and database table.
        'Each DAC has only one HCAdapters, therefore it contains adapters for all dataset tables and 
        'database tables that are in the dataset.
        m_Adapters.Add("Risk_Evaluations", SqlDataAdapter1)
    End Sub

#Region " Data Access Methods | Generated "
    Protected WithEvents SqlDataAdapter1 As New System.Data.SqlClient.SqlDataAdapter
    Protected WithEvents SqlSelectCommand1 As New System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlInsertCommand1 As New System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlUpdateCommand1 As New System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlDeleteCommand1 As New System.Data.SqlClient.SqlCommand
    Protected WithEvents SqlConnection1 As New System.Data.SqlClient.SqlConnection

#End Region

End Class
End Namespace
