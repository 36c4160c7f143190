' Builds a SqlDataAdapter for e-mail address rows and registers it with the inherited adapter
' collection under the key "E_mail". Its select, insert, update and delete all call stored
' procedures over one shared connection. Reading runs the list procedure for one party id. Writing
' goes through DataAdapter.Update, which picks the insert, modify or remove procedure for each row
' by its RowState and fills each bound parameter from the row column named as its source. Nothing
' here gives @party_id a value, so it must be set before a fill, while the connection string is
' fixed at construction.
Imports HiTrack_4.BusinessLayer.BusinessObject
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4.PresentationLayer
Imports His.Shared
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes


Namespace DataAccess

''' <summary>
''' Holds no methods of its own beyond the constructor, so all reading and writing runs through
''' whatever the base class does with the registered adapter.
''' </summary>
Public Class DacEmail
    Inherits DataAccessor

#Region " initEmail table "

    ''' <summary>
    ''' The one adapter that ties the four commands together; WithEvents lets a subclass attach
    ''' Handles clauses to it, for example to the adapter's row-update events.
    ''' </summary>
    Protected WithEvents sdaEmail As System.Data.SqlClient.SqlDataAdapter
    Protected WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Runs the insert procedure for rows in the Added state during an adapter update.
    ''' </summary>
    Protected WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Runs the modify procedure for rows in the Modified state during an adapter update.
    ''' </summary>
    Protected WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Runs the remove procedure for rows in the Deleted state during an adapter update.
    ''' </summary>
    Protected WithEvents cmdDelete As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Shared by all four commands, so changing its connection string redirects every one of them.
    ''' </summary>
    Protected WithEvents cnn As System.Data.SqlClient.SqlConnection

    ''' <summary>
    ''' The order of the steps does not matter for correctness: each command holds a reference to
    ''' the same connection object, so setting the connection string last still reaches every
    ''' command.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        ' Instantiate a new DataAdapter, its commands and connection.
        Me.sdaEmail = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdSelect = New System.Data.SqlClient.SqlCommand
        Me.cmdInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdDelete = New System.Data.SqlClient.SqlCommand
        Me.cnn = New System.Data.SqlClient.SqlConnection

        ' The adapter only uses these commands during Fill or Update, so they can be attached
        ' before their text and parameters are filled in.
        Me.sdaEmail.DeleteCommand = Me.cmdDelete
        Me.sdaEmail.InsertCommand = Me.cmdInsert
        Me.sdaEmail.SelectCommand = Me.cmdSelect
        ' Fill names its first result set "Table", and this mapping renames it to the DataTable
        ' "E_mail" with each column kept under its own name; change_datetime is read here but is
        ' not sent by the insert command.
        Me.sdaEmail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "E_mail", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("purpose", "purpose"), New System.Data.Common.DataColumnMapping("source", "source"), New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level"), New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy"), New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo"), New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr"), New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy"), New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo"), New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("email_address", "email_address")})})

        ' Without an UpdateCommand, a call to Update on a modified row would fail, so all four
        ' commands must stay attached.
        Me.sdaEmail.UpdateCommand = Me.cmdUpdate
        '
        'cmdSelect
        '
        Me.cmdSelect.CommandText = "[procEmailList]"
        ' StoredProcedure makes the bracketed CommandText a procedure name rather than SQL text.
        Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelect.Connection = Me.cnn
        ' The ReturnValue parameter receives the procedure's RETURN status after execution; no
        ' code here reads it.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' With no source column, this value is not taken from any row; it is whatever was last
        ' assigned to the parameter.
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procEmailInsert]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        ' As in the select command, the procedure's return status lands here after each row is
        ' inserted.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' The four-argument constructor binds the parameter to the row column "id" in its Current
        ' version, so the adapter copies that value from each added row.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 1, "status_code"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 20, "purpose"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 64, "source"))
        ' The longer constructor spells out precision 15 and scale 0 for a Float; it still binds
        ' to the Current value of confidence_level.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", System.Data.DataRowVersion.Current, Nothing))
        ' Start and end dates travel as separate day, month and year parts; day and month are
        ' TinyInt, which holds values 0 to 255.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", System.Data.DataRowVersion.Current, Nothing))
        ' The year part is SmallInt, which holds values up to 32767, so a four-digit year such as
        ' 2010 fits.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", System.Data.DataRowVersion.Current, Nothing))
        ' The size of 128 caps the string length sent for a VarChar parameter; a longer address is
        ' cut to 128 characters rather than rejected.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email_address", System.Data.SqlDbType.VarChar, 128, "email_address"))
        ' Unlike the VarChar fields, the user id is NVarChar, so it is sent as Unicode text of up
        ' to 30 characters.
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdUpdate
        '
        Me.cmdUpdate.CommandText = "[procEmailModify]"
        Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdate.Connection = Me.cnn
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Binds the Current id, so the modify procedure receives the row's present key and not its
        ' Original one.
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 1, "status_code"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 20, "purpose"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 64, "source"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email_address", System.Data.SqlDbType.VarChar, 128, "email_address"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        ' Only the modify command sends change_datetime; the insert procedure receives no value
        ' for that column from the row.
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procEmailRemove]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Binds the Original version of id, because a deleted row has no Current version and the
        ' stored key is the one to remove.
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

        '
        ' cnn
        '
        Me.cnn.ConnectionString = ConnectionString

        ' The key "E_mail" matches the DataTable name in the mapping above, and a second entry
        ' with the same key would fail if the base collection rejects duplicates.
        m_Adapters.Add("E_mail", sdaEmail)
    End Sub
#End Region

End Class
End Namespace
