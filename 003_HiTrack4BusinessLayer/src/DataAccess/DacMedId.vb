Imports System.Data.SqlClient

Namespace DataAccess
''' <summary>
''' Supplies select, create, modify and delete procedures for the MedicalIds table through one
''' adapter on its own connection.
''' </summary>
Public Class DacMedId
    Inherits DataAccessor

    ''' <summary>
    ''' These are created at declaration, so they already exist when the constructor body wires them
    ''' together.
    ''' </summary>
    Protected sda As New System.Data.SqlClient.SqlDataAdapter
    Protected cmdSelect As New System.Data.SqlClient.SqlCommand
    Protected cmdInsert As New System.Data.SqlClient.SqlCommand
    Protected cmdUpdate As New System.Data.SqlClient.SqlCommand
    Protected cmdDelete As New System.Data.SqlClient.SqlCommand
    Protected cnn As New System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' Sets up the adapter's four commands, points each command at a stored procedure on cnn, sets
    ''' the connection string and finally registers the adapter in m_Adapters under the key
    ''' "MedicalIds". Nothing here opens the connection. Fill and Update open a closed connection
    ''' themselves and close it again afterwards.
    ''' </summary>
    Public Sub New(ByVal cnnStr As String)

        '
        ' sda
        '
        Me.sda.DeleteCommand = Me.cmdDelete
        ' When Update runs, each row's RowState picks the command. Added rows use InsertCommand,
        ' Modified rows use UpdateCommand and Deleted rows use DeleteCommand. After each row
        ' succeeds, the adapter accepts that row's changes.
        Me.sda.InsertCommand = Me.cmdInsert
        Me.sda.SelectCommand = Me.cmdSelect
        ' This mapping renames the adapter's default result table "Table" to "MedicalIds". Fill
        ' into a DataSet therefore creates or fills a table of that name, and Update on a DataSet
        ' looks up the same table. Each listed column maps to a column of the same name.
        Me.sda.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "MedicalIds", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("med_id", "med_id"), New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("birth_id", "birth_id"), New System.Data.Common.DataColumnMapping("date_assigned", "date_assigned"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("chante_user_id", "chante_user_id")})})
        Me.sda.UpdateCommand = Me.cmdUpdate
        '
        'cmdSelect
        '
        Me.cmdSelect.CommandText = "[procMedIdSelect]"
        ' With StoredProcedure, CommandText is the procedure name, and the brackets quote it as an
        ' identifier. SqlClient matches parameters by name, so the order they are added need not
        ' follow the procedure's declaration.
        Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelect.Connection = Me.cnn
        ' After the command runs, this holds the procedure's RETURN status. Its source column is
        ' blank, so it never reads from or writes to a row.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The select parameters have no source column. The caller sets them on the select command
        ' before calling Fill.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' A uniqueidentifier is always 16 bytes, so that size is fixed. The caller assigns a Guid,
        ' or DBNull.Value to send SQL NULL.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procMedIdCreate]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        ' Commands keep the default UpdatedRowSource. Output parameters and any first row that the
        ' insert procedure returns are copied back into the saved DataRow.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Insert and update parameters take the row's Current values. If a key column was edited,
        ' the procedure receives the new value, not the old one.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@med_id", System.Data.SqlDbType.VarChar, 50, "med_id"))
        ' A source column makes the adapter copy that column of the row being saved into the
        ' parameter, once per row.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birth_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        ' A SqlDbType.DateTime parameter only accepts values within SQL datetime's range, starting
        ' in 1753. A DateTime outside that range makes execution fail for that row.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assigned", System.Data.SqlDbType.DateTime, 8, "date_assigned"))
        ' Size 30 limits the characters sent for this varchar.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdUpdate
        '
        Me.cmdUpdate.CommandText = "[procMedIdModify]"
        Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdate.Connection = Me.cnn
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The update sends the same six row values as the insert, plus change_datetime. A row that
        ' throws here stops Update unless ContinueUpdateOnError is set.
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@med_id", System.Data.SqlDbType.VarChar, 50, "med_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birth_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assigned", System.Data.SqlDbType.DateTime, 8, "date_assigned"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        ' Only the update sends change_datetime. The insert leaves it to the procedure.
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procMedIdDelete]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        ' The delete uses the same connection, so all four procedures run against the database
        ' named by cnnStr.
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Deleted rows have no Current version, so the delete reads the Original values. The row
        ' is located by person, birth and facility; med_id is not passed.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "person_id", System.Data.DataRowVersion.Original, Nothing))
        ' If a row is added and then deleted before Update, it is removed from the table rather
        ' than marked Deleted. No delete call is made for it.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "birth_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'cnn
        '
        Me.cnn.ConnectionString = cnnStr
        '
        Me.m_Adapters.Add("MedicalIds", sda)
    End Sub

End Class
End Namespace
