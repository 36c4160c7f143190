' Builds a SqlDataAdapter that moves frequency-measurement rows between a DataSet and four stored
' procedures, then registers it in the inherited adapter collection. The constructor creates
' select, insert, update and delete commands and points all four at one connection made from the
' supplied string. Result columns map one-to-one, and each write parameter is bound to a DataRow
' column by name. Reading goes through the select procedure, filtered by one test id. On Update
' the adapter sends each added, modified or deleted row to the matching procedure according to the
' row's RowState.
Namespace DataAccess
Public Class DacFrequencyMeasurement
    Inherits DataAccessor
    ''' <summary>
    ''' This adapter is the object stored in m_Adapters; the commands and connection below exist
    ''' only to fill its four command slots.
    ''' </summary>
    Friend WithEvents sdaFrequencyMeasurement As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' One connection is shared by all four commands. Here it only receives its connection string
    ''' and is not opened, so the adapter opens and closes it around Fill and Update whenever it
    ''' finds it closed.
    ''' </summary>
    Friend WithEvents cnn As System.Data.SqlClient.SqlConnection
    Friend WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand


    ''' <summary>
    ''' Every command and the connection are created before anything refers to them. The connection
    ''' string is set last, and the adapter is added to m_Adapters only after all of its wiring is
    ''' done, so the stored adapter is never half configured.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        Me.sdaFrequencyMeasurement = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdInsert = New System.Data.SqlClient.SqlCommand()
        Me.cnn = New System.Data.SqlClient.SqlConnection()
        Me.cmdUpdate = New System.Data.SqlClient.SqlCommand()
        Me.cmdDelete = New System.Data.SqlClient.SqlCommand()
        '
        'sdaFrequencyMeasurement
        '
        Me.sdaFrequencyMeasurement.DeleteCommand = Me.cmdDelete
        Me.sdaFrequencyMeasurement.InsertCommand = Me.cmdInsert
        Me.sdaFrequencyMeasurement.SelectCommand = Me.cmdSelect
        ' The adapter's default name for the first result set, "Table", is mapped to a DataSet
        ' table called procFrequencyMeasurementSelect, and every column keeps its own name.
        ' dbLevelDesc is mapped here but has no insert or update parameter, so it is only read
        ' back from the select and never written.
        Me.sdaFrequencyMeasurement.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procFrequencyMeasurementSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("test_id", "test_id"), New System.Data.Common.DataColumnMapping("frequency", "frequency"), New System.Data.Common.DataColumnMapping("db_level", "db_level"), New System.Data.Common.DataColumnMapping("db_level_qualifier", "db_level_qualifier"), New System.Data.Common.DataColumnMapping("masked", "masked"), New System.Data.Common.DataColumnMapping("percentage_correct", "percentage_correct"), New System.Data.Common.DataColumnMapping("frequency_type", "frequency_type"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("dbLevelDesc", "dbLevelDesc")})})
        Me.sdaFrequencyMeasurement.UpdateCommand = Me.cmdUpdate
        '
        'cmdSelect
        '
        Me.cmdSelect.CommandText = "[procFrequencyMeasurementSelect]"
        Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelect.Connection = Me.cnn
        ' This parameter receives the procedure's integer return code after execution. It has no
        ' source column, so it never reads from or writes to a row.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' This parameter has no source column, so Fill cannot take its value from a row. The test
        ' id must be put into its Value before filling, and only measurements for that test come
        ' back.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procFrequencyMeasurementInsert]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' Overloads in this short form use SourceVersion Current, so insert and update send each
        ' row's present values. The id key comes from the row; this code does not generate it.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, 10, 0, "frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, 10, 0, "db_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.UniqueIdentifier, 16, "db_level_qualifier"))
        ' A VarChar with Size 1 means at most one character of masked is sent, and the same holds
        ' for frequency_type.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 1, "masked"))
        ' TinyInt only holds 0 to 255, so percentage_correct must fit that range. A row value such
        ' as 300 fails when the command runs, not when the parameter is built.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "percentage_correct", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 1, "frequency_type"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        ' change_user_id is sent as VarChar with a limit of 30 characters, and the update command
        ' declares it the same way.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdUpdate
        '
        Me.cmdUpdate.CommandText = "[procFrequencyMeasurementUpdate]"
        Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdate.Connection = Me.cnn
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' The update takes @id from the Current version, like every other column. If a row's id
        ' was changed in memory, the procedure receives the new value, not the one originally
        ' loaded.
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, 10, 0, "frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, 10, 0, "db_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.UniqueIdentifier, 16, "db_level_qualifier"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 1, "masked"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "percentage_correct", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 1, "frequency_type"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procFrequencyMeasurementDelete]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' @id is read from the Original version because a row marked Deleted has no Current
        ' version, and reading Current there would throw. This is what lets deleted rows reach the
        ' delete procedure.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnn
        '
        Me.cnn.ConnectionString = ConnectionString
        ' The finished adapter is stored under the key Frequency_Measurement in the inherited
        ' m_Adapters collection. That string is the only name it is registered by, so changing it
        ' changes how it must be looked up.
        Me.m_Adapters.Add("Frequency_Measurement", Me.sdaFrequencyMeasurement)

    End Sub

End Class
End Namespace
