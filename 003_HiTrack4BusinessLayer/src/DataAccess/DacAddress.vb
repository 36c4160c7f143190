' Builds a SqlDataAdapter that reads, inserts, modifies and removes address rows through four
' stored procedures, and adds it to the inherited m_Adapters collection under the key "Address".
' The constructor creates the adapter, its four commands and one SqlConnection, and attaches the
' commands to the adapter. It then maps the default result set to a DataTable named "Address" with
' 35 columns of the same names, and binds the insert, update and delete parameters to those
' columns by source column name. When the adapter's Update runs, each added, modified or deleted
' row supplies its own values. The connection string is assigned near the end, and the adapter is
' registered only after everything else is configured.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient

Namespace DataAccess

''' <summary>
''' Only the constructor is declared here, and all behavior comes from how it wires the adapter, so
''' callers reach the adapter through the base class's m_Adapters collection under the key
''' "Address".
''' </summary>
Public Class DacAddress
    Inherits DataAccessor

    ''' <summary>
    ''' WithEvents lets a subclass attach handlers with Handles clauses, and Protected lets a
    ''' subclass reconfigure the adapter or its commands after this constructor runs.
    ''' </summary>
    Protected WithEvents sdaAddress As SqlDataAdapter
    Protected WithEvents cmdSelect As SqlCommand
    Protected WithEvents cmdInsert As SqlCommand
    Protected WithEvents cmdUpdate As SqlCommand
    Protected WithEvents cmdDelete As SqlCommand
    ''' <summary>
    ''' This single connection is shared by all four commands; during Fill or Update, SqlDataAdapter
    ''' opens a closed connection itself and closes it again afterwards.
    ''' </summary>
    Protected WithEvents cnn As SqlConnection

    ''' <summary>
    ''' The connection string is applied to cnn only after all commands are built; a malformed
    ''' string makes the assignment throw, and the adapter is then never added to m_Adapters.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        sdaAddress = New SqlDataAdapter
        cmdSelect = New SqlCommand
        cmdInsert = New SqlCommand
        cmdUpdate = New SqlCommand
        cmdDelete = New SqlCommand
        cnn = New SqlConnection

        ' The adapter holds references to these command objects, so the CommandText, connection
        ' and parameters set on them later in this constructor are what the adapter executes.
        sdaAddress.DeleteCommand = cmdDelete
        sdaAddress.InsertCommand = cmdInsert
        sdaAddress.SelectCommand = cmdSelect
        ' One table mapping is needed, because the select procedure's single result set arrives
        ' under the adapter's default source name.
        Dim tableMappings As System.Data.Common.DataTableMapping() = New System.Data.Common.DataTableMapping(0) {}
        ' In VB the 34 is the upper bound, not the count, so this array has 35 slots (0 to 34);
        ' adding a column means raising the bound and filling the new index, or AddRange meets an
        ' unfilled slot.
        Dim columnMappings As System.Data.Common.DataColumnMapping() = New System.Data.Common.DataColumnMapping(34) {}
        ' The source and dataset names match on purpose, so DataTable column names equal the
        ' procedure's result columns; the insert and update parameters below refer to these same
        ' names as source columns.
        columnMappings(0) = New System.Data.Common.DataColumnMapping("id", "id")
        columnMappings(1) = New System.Data.Common.DataColumnMapping("party_id", "party_id")
        columnMappings(2) = New System.Data.Common.DataColumnMapping("status_code", "status_code")
        columnMappings(3) = New System.Data.Common.DataColumnMapping("purpose", "purpose")
        columnMappings(4) = New System.Data.Common.DataColumnMapping("source", "source")
        columnMappings(5) = New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level")
        columnMappings(6) = New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy")
        columnMappings(7) = New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo")
        columnMappings(8) = New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr")
        columnMappings(9) = New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy")
        columnMappings(10) = New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo")
        columnMappings(11) = New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr")
        columnMappings(12) = New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime")
        columnMappings(13) = New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")
        columnMappings(14) = New System.Data.Common.DataColumnMapping("address_type", "address_type")
        columnMappings(15) = New System.Data.Common.DataColumnMapping("address_use", "address_use")
        columnMappings(16) = New System.Data.Common.DataColumnMapping("line_1", "line_1")
        columnMappings(17) = New System.Data.Common.DataColumnMapping("line_2", "line_2")
        columnMappings(18) = New System.Data.Common.DataColumnMapping("line_3", "line_3")
        columnMappings(19) = New System.Data.Common.DataColumnMapping("city_state_zip_equiv", "city_state_zip_equiv")
        columnMappings(20) = New System.Data.Common.DataColumnMapping("city", "city")
        columnMappings(21) = New System.Data.Common.DataColumnMapping("state", "state")
        columnMappings(22) = New System.Data.Common.DataColumnMapping("county", "county")
        columnMappings(23) = New System.Data.Common.DataColumnMapping("zip", "zip")
        columnMappings(24) = New System.Data.Common.DataColumnMapping("country", "country")
        ' The mixed-case spelling "PO_Box" must be kept, because the insert and update parameters
        ' name this exact column as their source.
        columnMappings(25) = New System.Data.Common.DataColumnMapping("PO_Box", "PO_Box")
        columnMappings(26) = New System.Data.Common.DataColumnMapping("zip4", "zip4")
        columnMappings(27) = New System.Data.Common.DataColumnMapping("carrier_route_code", "carrier_route_code")
        columnMappings(28) = New System.Data.Common.DataColumnMapping("postal_country_code", "postal_country_code")
        columnMappings(29) = New System.Data.Common.DataColumnMapping("postal_state_code", "postal_state_code")
        columnMappings(30) = New System.Data.Common.DataColumnMapping("delivery_point", "delivery_point")
        columnMappings(31) = New System.Data.Common.DataColumnMapping("longitude", "longitude")
        columnMappings(32) = New System.Data.Common.DataColumnMapping("latitude", "latitude")
        columnMappings(33) = New System.Data.Common.DataColumnMapping("CASS_certified", "CASS_certified")
        columnMappings(34) = New System.Data.Common.DataColumnMapping("CASS_certified_on", "CASS_certified_on")
        ' "Table" is the name Fill gives the first result set, so Fill(dataSet) loads rows into a
        ' DataTable called "Address" with the mapped columns.
        tableMappings(0) = New System.Data.Common.DataTableMapping("Table", "Address", columnMappings)
        Me.sdaAddress.TableMappings.AddRange(tableMappings)
        ' The update command is attached here rather than with the other three; this order is
        ' harmless, because the adapter reads it only when Update runs.
        sdaAddress.UpdateCommand = cmdUpdate
        ' The list procedure takes a party id that is bound to no column, so a caller sets
        ' cmdSelect.Parameters("@party_id").Value, for example to a party's Guid, before calling
        ' Fill.
        cmdSelect.CommandText = "[procAddressList]"
        cmdSelect.CommandType = CommandType.StoredProcedure
        cmdSelect.Connection = cnn
        ' A ReturnValue parameter receives the procedure's integer return code after execution;
        ' the 10 and 0 are the precision and scale of an int.
        cmdSelect.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        cmdSelect.Parameters.Add(New SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16))
        cmdInsert.CommandText = "[procAddressInsert]"
        cmdInsert.CommandType = CommandType.StoredProcedure
        cmdInsert.Connection = cnn
        cmdInsert.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        ' The four-argument constructor (name, type, size, source column) reads the value from the
        ' row's Current version during Update, so each inserted row supplies its own id rather
        ' than having one generated here.
        cmdInsert.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 16, "id"))
        cmdInsert.Parameters.Add(New SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16, "party_id"))
        cmdInsert.Parameters.Add(New SqlParameter("@status_code", SqlDbType.VarChar, 1, "status_code"))
        cmdInsert.Parameters.Add(New SqlParameter("@purpose", SqlDbType.VarChar, 20, "purpose"))
        cmdInsert.Parameters.Add(New SqlParameter("@source", SqlDbType.VarChar, 64, "source"))
        ' The long constructor form is used where a precision is given, here 15 digits for a
        ' float, while direction stays Input and the Current row version is read.
        cmdInsert.Parameters.Add(New SqlParameter("@confidence_level", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@start_date_dy", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@start_date_mo", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@start_date_yr", SqlDbType.SmallInt, 2, ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@end_date_dy", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@end_date_mo", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@end_date_yr", SqlDbType.SmallInt, 2, ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", DataRowVersion.Current, Nothing))
        ' The declared sizes, such as 1 for the one-character code columns, set the length each
        ' value is sent with and should match the procedure's parameter definitions.
        cmdInsert.Parameters.Add(New SqlParameter("@address_type", SqlDbType.VarChar, 1, "address_type"))
        cmdInsert.Parameters.Add(New SqlParameter("@address_use", SqlDbType.VarChar, 1, "address_use"))
        cmdInsert.Parameters.Add(New SqlParameter("@line_1", SqlDbType.VarChar, 64, "line_1"))
        cmdInsert.Parameters.Add(New SqlParameter("@line_2", SqlDbType.VarChar, 64, "line_2"))
        cmdInsert.Parameters.Add(New SqlParameter("@line_3", SqlDbType.VarChar, 64, "line_3"))
        cmdInsert.Parameters.Add(New SqlParameter("@city_state_zip_equiv", SqlDbType.VarChar, 64, "city_state_zip_equiv"))
        cmdInsert.Parameters.Add(New SqlParameter("@city", SqlDbType.VarChar, 32, "city"))
        cmdInsert.Parameters.Add(New SqlParameter("@county", SqlDbType.VarChar, 100, "county"))
        cmdInsert.Parameters.Add(New SqlParameter("@state", SqlDbType.VarChar, 2, "state"))
        cmdInsert.Parameters.Add(New SqlParameter("@zip", SqlDbType.VarChar, 10, "zip"))
        cmdInsert.Parameters.Add(New SqlParameter("@country", SqlDbType.VarChar, 64, "country"))
        ' The parameter is named @po_box in lower case, but its source column keeps the table's
        ' "PO_Box" spelling, because the lookup into the DataRow uses the mapped column name.
        cmdInsert.Parameters.Add(New SqlParameter("@po_box", SqlDbType.VarChar, 32, "PO_Box"))
        cmdInsert.Parameters.Add(New SqlParameter("@zip4", SqlDbType.VarChar, 4, "zip4"))
        cmdInsert.Parameters.Add(New SqlParameter("@carrier_route_code", SqlDbType.VarChar, 5, "carrier_route_code"))
        cmdInsert.Parameters.Add(New SqlParameter("@postal_country_code", SqlDbType.VarChar, 6, "postal_country_code"))
        cmdInsert.Parameters.Add(New SqlParameter("@postal_state_code", SqlDbType.VarChar, 6, "postal_state_code"))
        cmdInsert.Parameters.Add(New SqlParameter("@delivery_point", SqlDbType.VarChar, 6, "delivery_point"))
        cmdInsert.Parameters.Add(New SqlParameter("@longitude", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "longitude", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@latitude", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "latitude", DataRowVersion.Current, Nothing))
        cmdInsert.Parameters.Add(New SqlParameter("@CASS_certified", SqlDbType.VarChar, 1, "CASS_certified"))
        ' A DateTime parameter is given size 8 here, and a DataRow value of DBNull is sent to the
        ' procedure as SQL NULL.
        cmdInsert.Parameters.Add(New SqlParameter("@CASS_certified_on", SqlDbType.DateTime, 8, "CASS_certified_on"))
        ' The insert command passes a change user but no change datetime; change_datetime is sent
        ' only by the update command.
        cmdInsert.Parameters.Add(New SqlParameter("@change_user_id", SqlDbType.NVarChar, 30, "change_user_id"))
        ' The modify procedure receives every column's Current value, including id, so the id
        ' column of a modified row must keep the value that identifies its database record.
        cmdUpdate.CommandText = "[procAddressModify]"
        cmdUpdate.CommandType = CommandType.StoredProcedure
        cmdUpdate.Connection = cnn
        ' The same return-value pattern is used on all four commands, so a caller can read each
        ' procedure's return code after Fill or Update.
        cmdUpdate.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 16, "id"))
        cmdUpdate.Parameters.Add(New SqlParameter("@party_id", SqlDbType.UniqueIdentifier, 16, "party_id"))
        cmdUpdate.Parameters.Add(New SqlParameter("@status_code", SqlDbType.VarChar, 1, "status_code"))
        cmdUpdate.Parameters.Add(New SqlParameter("@purpose", SqlDbType.VarChar, 20, "purpose"))
        cmdUpdate.Parameters.Add(New SqlParameter("@source", SqlDbType.VarChar, 64, "source"))
        cmdUpdate.Parameters.Add(New SqlParameter("@confidence_level", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "confidence_level", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@start_date_dy", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_dy", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@start_date_mo", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "start_date_mo", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@start_date_yr", SqlDbType.SmallInt, 2, ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "start_date_yr", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@end_date_dy", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_dy", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@end_date_mo", SqlDbType.TinyInt, 1, ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "end_date_mo", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@end_date_yr", SqlDbType.SmallInt, 2, ParameterDirection.Input, False, CType(5, Byte), CType(0, Byte), "end_date_yr", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@address_type", SqlDbType.VarChar, 1, "address_type"))
        cmdUpdate.Parameters.Add(New SqlParameter("@address_use", SqlDbType.VarChar, 1, "address_use"))
        cmdUpdate.Parameters.Add(New SqlParameter("@line_1", SqlDbType.VarChar, 64, "line_1"))
        cmdUpdate.Parameters.Add(New SqlParameter("@line_2", SqlDbType.VarChar, 64, "line_2"))
        cmdUpdate.Parameters.Add(New SqlParameter("@line_3", SqlDbType.VarChar, 64, "line_3"))
        cmdUpdate.Parameters.Add(New SqlParameter("@city_state_zip_equiv", SqlDbType.VarChar, 64, "city_state_zip_equiv"))
        cmdUpdate.Parameters.Add(New SqlParameter("@city", SqlDbType.VarChar, 32, "city"))
        cmdUpdate.Parameters.Add(New SqlParameter("@county", SqlDbType.VarChar, 100, "county"))
        cmdUpdate.Parameters.Add(New SqlParameter("@state", SqlDbType.VarChar, 2, "state"))
        cmdUpdate.Parameters.Add(New SqlParameter("@zip", SqlDbType.VarChar, 10, "zip"))
        cmdUpdate.Parameters.Add(New SqlParameter("@country", SqlDbType.VarChar, 64, "country"))
        cmdUpdate.Parameters.Add(New SqlParameter("@po_box", SqlDbType.VarChar, 32, "PO_Box"))
        cmdUpdate.Parameters.Add(New SqlParameter("@zip4", SqlDbType.VarChar, 4, "zip4"))
        cmdUpdate.Parameters.Add(New SqlParameter("@carrier_route_code", SqlDbType.VarChar, 5, "carrier_route_code"))
        cmdUpdate.Parameters.Add(New SqlParameter("@postal_country_code", SqlDbType.VarChar, 6, "postal_country_code"))
        cmdUpdate.Parameters.Add(New SqlParameter("@postal_state_code", SqlDbType.VarChar, 6, "postal_state_code"))
        cmdUpdate.Parameters.Add(New SqlParameter("@delivery_point", SqlDbType.VarChar, 6, "delivery_point"))
        cmdUpdate.Parameters.Add(New SqlParameter("@longitude", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "longitude", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@latitude", SqlDbType.Float, 8, ParameterDirection.Input, False, CType(15, Byte), CType(0, Byte), "latitude", DataRowVersion.Current, Nothing))
        cmdUpdate.Parameters.Add(New SqlParameter("@CASS_certified", SqlDbType.VarChar, 1, "CASS_certified"))
        cmdUpdate.Parameters.Add(New SqlParameter("@CASS_certified_on", SqlDbType.DateTime, 8, "CASS_certified_on"))
        cmdUpdate.Parameters.Add(New SqlParameter("@change_user_id", SqlDbType.NVarChar, 30, "change_user_id"))
        ' This is the one parameter the update sends that the insert does not; its value is taken
        ' from the row's current change_datetime as loaded by Fill or set by the caller.
        cmdUpdate.Parameters.Add(New SqlParameter("@change_datetime", SqlDbType.DateTime, 8, "change_datetime"))
        ' The remove procedure is called once for each row whose RowState is Deleted when Update
        ' runs.
        cmdDelete.CommandText = "[procAddressRemove]"
        cmdDelete.CommandType = CommandType.StoredProcedure
        cmdDelete.Connection = cnn
        cmdDelete.Parameters.Add(New SqlParameter("@RETURN_VALUE", SqlDbType.Int, 4, ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
        ' The Original row version is required here, because a deleted DataRow has no Current
        ' version, and reading Current would throw; the id is therefore the value the row held
        ' when it was loaded or last accepted.
        cmdDelete.Parameters.Add(New SqlParameter("@id", SqlDbType.UniqueIdentifier, 16, ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", DataRowVersion.Original, Nothing))

        ' Setting the string after the commands are created is fine, because each command refers
        ' to this same connection object rather than to a copy of its settings.
        cnn.ConnectionString = ConnectionString

        '-- Do this after adapters are completely initialized.
        m_Adapters.Add("Address", sdaAddress)
    End Sub

End Class

End Namespace
