' Builds a SQL Server data accessor for party records: one SqlDataAdapter whose four commands run
' stored procedures over a single shared connection. The constructor maps the adapter's default
' result table to a DataSet table named procPartySelect, binds most parameters to DataRow columns,
' sets the connection string last, and registers the adapter in the inherited m_Adapters
' collection under that same table name. The select @id and insert @facility_id parameters have no
' source column, so their values must be assigned on the command before Fill or Update runs.
Imports System.Data.SqlClient


Namespace DataAccess

    ''' <summary>
    ''' Party data accessor; all configuration happens in the constructor, and callers reach the
    ''' adapter through the base class's m_Adapters collection or these Friend fields.
    ''' </summary>
    Public Class DacPartyInfo
        Inherits DataAccessor

#Region "DataAccessor Declarations"

        ''' <summary>
        ''' Adapter whose Fill runs SqlSelectCommand1 and whose Update dispatches rows to the
        ''' insert, update and delete commands by row state.
        ''' </summary>
        Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
        Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand

#End Region


#Region "DataAccessor Ctor"

        ''' <summary>
        ''' Setup order is free here because every command references the same connection object, so
        ''' setting its ConnectionString at the end still applies to all of them.
        ''' </summary>
        Sub New(ByVal ConnectionString As String)
            MyBase.New()

            Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand

            ' UpdateCommand is attached further down, after the table mappings, but before
            ' anything can call Update.
            Me.SqlDataAdapter1.DeleteCommand = Me.SqlDeleteCommand1
            Me.SqlDataAdapter1.InsertCommand = Me.SqlInsertCommand1
            Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1


            Dim tableMappings As System.Data.Common.DataTableMappingCollection
            tableMappings = Me.SqlDataAdapter1.TableMappings

            Dim tableMapping() As System.Data.Common.DataTableMapping
            ReDim tableMapping(0)

            Dim columnMapping() As System.Data.Common.DataColumnMapping
            ' Inclusive upper bound 6 gives 7 slots, indices 0 to 6, one per column mapped below.
            ReDim columnMapping(6)

            columnMapping(0) = New System.Data.Common.DataColumnMapping("id", "id")
            columnMapping(1) = New System.Data.Common.DataColumnMapping("alt_id", "alt_id")
            columnMapping(2) = New System.Data.Common.DataColumnMapping("party_name", "party_name")
            columnMapping(3) = New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type")
            columnMapping(4) = New System.Data.Common.DataColumnMapping("visibility", "visibility")
            columnMapping(5) = New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime")
            columnMapping(6) = New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")

            ' Rows filled from the source table "Table" land in a DataSet table called
            ' procPartySelect, the same key used to register the adapter.
            tableMapping(0) = New System.Data.Common.DataTableMapping("Table", "procPartySelect", columnMapping)

            tableMappings.AddRange(tableMapping)

            Me.SqlDataAdapter1.UpdateCommand = Me.SqlUpdateCommand1

            ' --- select
            Me.SqlSelectCommand1.CommandText = "[procPartySelect]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' No source column is given, so Fill does not populate @id from any row; code must set
            ' its Value before filling.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))

            Me.SqlInsertCommand1.CommandText = "[procPartyInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' These parameters take each added row's current column values during Update.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 102, "party_name"))
            ' Has no source column, so the adapter never fills it from the row; its value is
            ' whatever was last assigned directly on the command.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))

            Me.SqlUpdateCommand1.CommandText = "[procPartyUpdate]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16, "system_use_type"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 20, "alt_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 102, "party_name"))
            ' Unlike insert, update also sends change_datetime from the row's current value.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))

            Me.SqlDeleteCommand1.CommandText = "[procPartyDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 0, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' The key comes from the Original row version, because a deleted row exposes no
            ' current values to read.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "id", System.Data.DataRowVersion.Original, Nothing))

            '-- set connect string
            Me.SqlConnection1.ConnectionString = ConnectionString

            ' --- add to base class collection
            Me.m_Adapters.Add("procPartySelect", SqlDataAdapter1)


        End Sub


#End Region

    End Class

End Namespace
