Imports System.Data.SqlClient


Namespace DataAccess
Public Class DacPhoneNumber
    Inherits DataAccessor

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The connection string is assigned after InitializeComponent because that call creates cnn;
    ''' assigning it earlier would hit a Nothing reference.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        'set the connection object
        cnn.ConnectionString = ConnectionString

        ' The key "Phone_Number" matches the DataTable name in the adapter's table mapping.
        m_Adapters.Add("Phone_Number", sdaPhoneNumber)
    End Sub

    'Windows Form Designer requires the following procedure. It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents sdaPhoneNumber As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand
    Friend WithEvents cnn As System.Data.SqlClient.SqlConnection
#End Region

    Private Sub InitializeComponent()
        Me.sdaPhoneNumber = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdInsert = New System.Data.SqlClient.SqlCommand()
        Me.cmdUpdate = New System.Data.SqlClient.SqlCommand()
        Me.cmdDelete = New System.Data.SqlClient.SqlCommand()
        Me.cnn = New System.Data.SqlClient.SqlConnection()
        '
        'sdaPhoneNumber
        '
        Me.sdaPhoneNumber.DeleteCommand = Me.cmdDelete
        Me.sdaPhoneNumber.InsertCommand = Me.cmdInsert
        Me.sdaPhoneNumber.SelectCommand = Me.cmdSelect
        Me.sdaPhoneNumber.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Phone_Number", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("purpose", "purpose"), New System.Data.Common.DataColumnMapping("best_time_start", "best_time_start"), New System.Data.Common.DataColumnMapping("best_time_end", "best_time_end"), New System.Data.Common.DataColumnMapping("source", "source"), New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level"), New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy"), New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo"), New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr"), New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy"), New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo"), New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("ph_number", "ph_number"), New System.Data.Common.DataColumnMapping("format", "format")})})
        Me.sdaPhoneNumber.UpdateCommand = Me.cmdUpdate
        '
        'cmdSelect
        '
        Me.cmdSelect.CommandText = "[procPhoneNumberList]"
        Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelect.Connection = Me.cnn
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdInsert
        '
        Me.cmdInsert.CommandText = "[procPhoneNumberInsert]"
        Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdInsert.Connection = Me.cnn
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 1, "status_code"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 20, "purpose"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_start", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "best_time_start", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_end", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "best_time_end", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 64, "source"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone_number", System.Data.SqlDbType.VarChar, 32, "ph_number"))
        Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdUpdate
        '
        Me.cmdUpdate.CommandText = "[procPhoneNumberModify]"
        Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdate.Connection = Me.cnn
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 1, "status_code"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 20, "purpose"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_start", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "best_time_start", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_end", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "best_time_end", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 64, "source"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, System.Data.ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone_number", System.Data.SqlDbType.VarChar, 32, "ph_number"))
        '
        'cmdDelete
        '
        Me.cmdDelete.CommandText = "[procPhoneNumberRemove]"
        Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDelete.Connection = Me.cnn
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

    End Sub
End Class
End Namespace
