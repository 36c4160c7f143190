' Sets up SQL Server stored-procedure commands and data adapters that read, insert, update and
' delete property rows tied to an object, and that look up property names by object type. All
' commands share one connection. The constructor binds each command to that connection and maps
' result columns. It then registers two adapters in the inherited m_Adapters, and the basket
' insert command in m_Commands, each keyed by its procedure name. PropertyInsertForBabiesInBasket
' runs the basket insert directly, opening the shared connection when it is closed and leaving it
' open afterwards.
Imports System.Data.SqlClient
Imports System.ComponentModel

Namespace DataAccess
Public Class DacProperty
    Inherits DataAccessor

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The one connection every command below is bound to, so changing ConnectionString affects all
    ''' of them at once.
    ''' </summary>
    Friend SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Fills and saves property rows through the four property procedures. It is registered under
    ''' "procPropertySelect".
    ''' </summary>
    Friend daProperty As System.Data.SqlClient.SqlDataAdapter
    Friend cmdPropertySelect As System.Data.SqlClient.SqlCommand
    Friend cmdPropertyInsert As System.Data.SqlClient.SqlCommand
    Friend cmdPropertyUpdate As System.Data.SqlClient.SqlCommand
    Friend cmdPropertyDelete As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Runs the property-name lookup through SqlSelectCommand2. It is registered under
    ''' "procObjectPropertyNameSelect".
    ''' </summary>
    Friend daObjPropertyNameSelect As System.Data.SqlClient.SqlDataAdapter
    Friend SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Belongs to no adapter. It is executed directly by PropertyInsertForBabiesInBasket and
    ''' exposed by name through m_Commands.
    ''' </summary>
    Friend cmdPropertyInsertForBasket As System.Data.SqlClient.SqlCommand

#End Region

    ''' <summary>
    ''' Only stores the connection string and wires objects together; no connection is opened here.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daProperty = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdPropertySelect = New System.Data.SqlClient.SqlCommand
        Me.cmdPropertyInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdPropertyInsertForBasket = New System.Data.SqlClient.SqlCommand
        Me.cmdPropertyUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdPropertyDelete = New System.Data.SqlClient.SqlCommand
        Me.daObjPropertyNameSelect = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand

        Me.SqlConnection1.ConnectionString = ConnectionString

        Me.cmdPropertyInsertForBasket.Connection = SqlConnection1

        '
        'daProperty
        '
        Me.daProperty.SelectCommand = Me.cmdPropertySelect
        ' With insert, update and delete commands assigned, daProperty.Update sends each added,
        ' modified or deleted row to the matching procedure.
        Me.daProperty.InsertCommand = Me.cmdPropertyInsert
        Me.daProperty.UpdateCommand = Me.cmdPropertyUpdate
        Me.daProperty.DeleteCommand = Me.cmdPropertyDelete
        ' Maps the procedure's first result set ("Table") to a DataTable named
        ' "procPropertySelect" with unchanged column names. Insert and update parameters later
        ' read these same column names from each row.
        Me.daProperty.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procPropertySelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("obj_id", "obj_id"), New System.Data.Common.DataColumnMapping("for_party_id", "for_party_id"), New System.Data.Common.DataColumnMapping("obj_type", "obj_type"), New System.Data.Common.DataColumnMapping("property_name", "property_name"), New System.Data.Common.DataColumnMapping("value", "value"), New System.Data.Common.DataColumnMapping("date_created", "date_created"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_nbr", "change_nbr"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("obj_property_name_code", "obj_property_name_code"), New System.Data.Common.DataColumnMapping("obj_property_description", "obj_property_description")})})
        '
        'cmdPropertySelect
        '
        Me.cmdPropertySelect.CommandText = "procPropertySelect"
        Me.cmdPropertySelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPropertySelect.Connection = Me.SqlConnection1
        ' Receives the procedure's RETURN status after execution. Precision 10 and scale 0 are the
        ' usual settings for an int.
        Me.cmdPropertySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Source columns on a select command play no part in Fill, so callers must set these
        ' parameter values themselves before filling.
        Me.cmdPropertySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.cmdPropertySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
        ' Has no source column, so its value comes only from what the caller assigns.
        Me.cmdPropertySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' The extra @user_id is added only when Common.IsHiTrack5DB returns true for this
        ' connection string, so the parameter set of the select depends on the target database.
        If Common.IsHiTrack5DB(ConnectionString) Then Me.cmdPropertySelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdPropertyInsert
        '
        Me.cmdPropertyInsert.CommandText = "procPropertyInsert"
        Me.cmdPropertyInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPropertyInsert.Connection = Me.SqlConnection1
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Each source column names the row column whose current value is copied into the parameter
        ' when Update inserts an added row.
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_type"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@property_name", System.Data.SqlDbType.VarChar, 64, "property_name"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 4096, "value"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        ' TinyInt with precision 3, so change_nbr values must stay within 0 to 255 to be sent.
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_nbr", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "change_nbr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        Me.cmdPropertyInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_property_name_code", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_property_name_code"))
        '
        'cmdPropertyUpdate
        '
        Me.cmdPropertyUpdate.CommandText = "procPropertyUpdate"
        Me.cmdPropertyUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPropertyUpdate.Connection = Me.SqlConnection1
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' For modified rows, only id, property_name, value, the change fields and obj_id are sent.
        ' for_party_id, obj_type, date_created and obj_property_name_code are not passed to
        ' procPropertyUpdate.
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@property_name", System.Data.SqlDbType.VarChar, 64, "property_name"))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 4096, "value"))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_nbr", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "change_nbr", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        Me.cmdPropertyUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
        '
        'cmdPropertyDelete
        '
        Me.cmdPropertyDelete.CommandText = "procPropertyDelete"
        Me.cmdPropertyDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPropertyDelete.Connection = Me.SqlConnection1
        Me.cmdPropertyDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Reads the Original row version because a deleted row's current values can no longer be
        ' read; the id it was loaded with is still available.
        Me.cmdPropertyDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daObjPropertyNameSelect
        '
        Me.daObjPropertyNameSelect.SelectCommand = Me.SqlSelectCommand2
        ' The lookup result becomes a table named "procObjectPropertyNameSelect" holding only id
        ' and property_name.
        Me.daObjPropertyNameSelect.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procObjectPropertyNameSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("property_name", "property_name")})})
        '
        'SqlSelectCommand2
        '
        Me.SqlSelectCommand2.CommandText = "procObjectPropertyNameSelect"
        Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand2.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' Has no source column; callers assign the object type code before filling.
        Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type_code", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdPropertyInsertForBasket
        '
        Me.cmdPropertyInsertForBasket.CommandText = "procPropertyInsertForBasketBabies"
        Me.cmdPropertyInsertForBasket.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPropertyInsertForBasket.Connection = Me.SqlConnection1
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        ' These source columns have no effect because no adapter drives this command.
        ' PropertyInsertForBabiesInBasket assigns every input value explicitly.
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "ht_user_id"))
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@property_name", System.Data.SqlDbType.VarChar, 64, "property_name"))
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 4096, "value"))
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        Me.cmdPropertyInsertForBasket.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_property_name_code", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_property_name_code"))

        ' Keys equal the procedure names, so base-class code can find an adapter by the procedure
        ' it runs.
        Me.m_Adapters.Add("procPropertySelect", Me.daProperty)
        Me.m_Adapters.Add("procObjectPropertyNameSelect", Me.daObjPropertyNameSelect)

        ' The basket insert is the only standalone command registered. The other property commands
        ' are reached through daProperty.
        Me.m_Commands.Add("procPropertyInsertForBasketBabies", Me.cmdPropertyInsertForBasket)

    End Sub

    ''' <summary>
    ''' Reads and writes the shared connection's string. SqlConnection rejects a change while the
    ''' connection is open, so set this before any command has opened it.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return Me.SqlConnection1.ConnectionString
        End Get
        Set(ByVal Value As String)
            Me.SqlConnection1.ConnectionString = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns ExecuteNonQuery's affected-row count, which is -1 if the procedure turns row counts
    ''' off.
    ''' </summary>
    Public Function PropertyInsertForBabiesInBasket( _
      ByVal ht_user_id As Guid, _
      ByVal property_name As String, _
      ByVal value As String, _
      ByVal change_user_id As String, _
      ByVal Optional_obj_property_name_code As Guid) As Integer
        With Me.cmdPropertyInsertForBasket
            ' Opens the connection only from the Closed state. It is not closed afterwards, so it
            ' stays open for later use by this object.
            If .Connection.State = ConnectionState.Closed Then
                .Connection.Open()
            End If
            ' The command and its parameters are reused across calls, so each call overwrites all
            ' five input values before executing.
            .Parameters("@ht_user_id").Value = ht_user_id
            .Parameters("@property_name").Value = property_name
            .Parameters("@value").Value = value
            .Parameters("@change_user_id").Value = change_user_id
            ' Guid.Empty means "not supplied". For example, passing New Guid() sends SQL NULL,
            ' while any other Guid is passed through unchanged.
            If Optional_obj_property_name_code <> System.Guid.Empty Then
                .Parameters("@obj_property_name_code").Value = Optional_obj_property_name_code
            Else
                .Parameters("@obj_property_name_code").Value = System.DBNull.Value
            End If
            ' The same command configured inside the With block. It runs synchronously on the
            ' shared connection, and any SQL error surfaces as an exception to the caller.
            Return cmdPropertyInsertForBasket.ExecuteNonQuery
        End With
    End Function
End Class
End Namespace
