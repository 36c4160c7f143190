' Builds a SQL Server data accessor for object property name records: one SqlDataAdapter whose
' select, insert, update and delete commands each run a stored procedure over a single shared
' connection. The constructor wires the commands to the adapter, maps the adapter's default result
' table to a DataSet table named Object_Property_Name, and binds each command parameter to a
' DataRow column. It then registers the adapter in the inherited m_Adapters collection under that
' same table name. The ConnectionString property reads and writes the one connection that all four
' commands use. Option Strict Off permits implicit narrowing conversions and late binding in this
' file.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Namespace DataAccess

    ''' <summary>
    ''' Data accessor for object property names; everything is set up in the constructor, and the
    ''' adapter it builds is reachable through the base class's m_Adapters collection.
    ''' </summary>
    Public Class DacObjectPropertyName
        Inherits DataAccessor

#Region "DataAccessor Declarations"

        ''' <summary>
        ''' The single connection shared by the select, insert, update and delete commands; the
        ''' adapter opens and closes it itself when it finds it closed during Fill or Update.
        ''' </summary>
        Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
        ''' <summary>
        ''' Adapter that runs cmdSelect on Fill and routes added, modified and deleted rows to
        ''' cmdInsert, cmdUpdate and cmdDelete on Update.
        ''' </summary>
        Friend WithEvents daObjectPropertyName As System.Data.SqlClient.SqlDataAdapter
        ''' <summary>
        ''' Each command is created empty here and gets its procedure name, type, connection and
        ''' parameters in the constructor.
        ''' </summary>
        Friend WithEvents cmdSelect As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdInsert As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdUpdate As System.Data.SqlClient.SqlCommand
        Friend WithEvents cmdDelete As System.Data.SqlClient.SqlCommand

#End Region


#Region "DataAccessor Ctor"

        ''' <summary>
        ''' Creates the connection, adapter and commands, applies the connection string, then
        ''' configures mappings and parameters; the adapter is not registered until every command is
        ''' complete.
        ''' </summary>
        Sub New(ByVal ConnectionString As String)
            MyBase.New()

            Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
            Me.daObjectPropertyName = New System.Data.SqlClient.SqlDataAdapter
            Me.cmdSelect = New System.Data.SqlClient.SqlCommand
            Me.cmdInsert = New System.Data.SqlClient.SqlCommand
            Me.cmdUpdate = New System.Data.SqlClient.SqlCommand
            Me.cmdDelete = New System.Data.SqlClient.SqlCommand

            ' Stored on the shared connection object, so every command set up below uses it
            ' without holding its own copy.
            Me.SqlConnection1.ConnectionString = ConnectionString

            ' Assigning the commands here makes the adapter use exactly these procedures rather
            ' than generating SQL.
            Me.daObjectPropertyName.SelectCommand = Me.cmdSelect
            Me.daObjectPropertyName.InsertCommand = Me.cmdInsert
            Me.daObjectPropertyName.UpdateCommand = Me.cmdUpdate
            Me.daObjectPropertyName.DeleteCommand = Me.cmdDelete


            ' The mappings rename the adapter's default source table "Table" to
            ' Object_Property_Name in the DataSet; the column mappings keep each column name
            ' unchanged.
            Dim tableMappings As System.Data.Common.DataTableMappingCollection
            tableMappings = Me.daObjectPropertyName.TableMappings

            Dim tableMapping() As System.Data.Common.DataTableMapping
            ReDim tableMapping(0)

            Dim columnMapping() As System.Data.Common.DataColumnMapping
            ' VB array bounds are inclusive, so ReDim 10 gives 11 slots, indices 0 to 10, one per
            ' mapped column; adding a column means raising this bound.
            ReDim columnMapping(10)

            columnMapping(0) = New System.Data.Common.DataColumnMapping("code", "code")
            columnMapping(1) = New System.Data.Common.DataColumnMapping("alt_code", "alt_code")
            columnMapping(2) = New System.Data.Common.DataColumnMapping("obj_type_code", "obj_type_code")
            columnMapping(3) = New System.Data.Common.DataColumnMapping("description", "description")
            columnMapping(4) = New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted")
            ' NiceVisibility and change_datetime are mapped for reading but have no insert or
            ' update parameter, so changes to them are never sent back.
            columnMapping(5) = New System.Data.Common.DataColumnMapping("NiceVisibility", "NiceVisibility")
            columnMapping(6) = New System.Data.Common.DataColumnMapping("visibility", "visibility")
            columnMapping(7) = New System.Data.Common.DataColumnMapping("list_order", "list_order")
            columnMapping(8) = New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime")
            columnMapping(9) = New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")
            columnMapping(10) = New System.Data.Common.DataColumnMapping("possible_values", "possible_values")

            ' The third argument attaches all 11 column mappings to this one table mapping.
            tableMapping(0) = New System.Data.Common.DataTableMapping("Table", "Object_Property_Name", columnMapping)

            tableMappings.AddRange(tableMapping)

            ' --- select
            Me.cmdSelect.CommandText = "procObjectPropertyNameSelect"
            Me.cmdSelect.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdSelect.Connection = Me.SqlConnection1

            ' The select passes only a return-value parameter, so the procedure receives no filter
            ' from this code.
            Me.cmdSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))

            ' --- insert
            Me.cmdInsert.CommandText = "procObjectPropertyNameInsert"
            Me.cmdInsert.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdInsert.Connection = Me.SqlConnection1

            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' Naming a source column makes the adapter copy that column's current value from each
            ' added row into the parameter during Update.
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 20, "alt_code"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type_code", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_type_code"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.SmallInt, 1, "list_order"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
            Me.cmdInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@possible_values", System.Data.SqlDbType.VarChar, 1024, "possible_values"))

            ' --- update
            Me.cmdUpdate.CommandText = "procObjectPropertyNameUpdate"
            Me.cmdUpdate.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdUpdate.Connection = Me.SqlConnection1
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' Update parameters mirror the insert set and read each row's current values,
            ' including the key @code.
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 20, "alt_code"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type_code", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_type_code"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.SmallInt, 1, "list_order"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
            Me.cmdUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@possible_values", System.Data.SqlDbType.VarChar, 1024, "possible_values"))

            ' --- delete
            Me.cmdDelete.CommandText = "procObjectPropertyNameDelete"
            Me.cmdDelete.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdDelete.Connection = Me.SqlConnection1

            Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
            ' The key reads the Original row version because a deleted row has no current values;
            ' it matches the value the row was loaded with.
            Me.cmdDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "code", System.Data.DataRowVersion.Original, Nothing))

            ' --- add to the collection
            Me.m_Adapters.Add("Object_Property_Name", Me.daObjectPropertyName)
        End Sub

#End Region

#Region "DataAccessor Props"

        ''' <summary>
        ''' Reads and writes the connection string on the shared connection, so a change affects all
        ''' four commands; SqlConnection refuses the change while the connection is open.
        ''' </summary>
        Public Property ConnectionString() As String
            Get
                Return Me.SqlConnection1.ConnectionString
            End Get
            Set(ByVal Value As String)
                Me.SqlConnection1.ConnectionString = Value
            End Set
        End Property

#End Region

    End Class

End Namespace
