' Builds, at construction, one SqlConnection and a set of commands and data adapters that each
' call a stored procedure on it, for contact roles held against a party. Three of the adapters are
' registered by name in the inherited m_Adapters collection. Each key equals the DataTable name
' that adapter's table mapping produces. The contact-role adapter has select, insert, update and
' delete commands, so a filled table of roles can be edited and written back. The one public
' method instead runs its own command directly and opens and closes the shared connection itself.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports System.Data.SqlDbType

Namespace DataAccess


    Public Class DacContacts
        Inherits DataAccessor

        ''' <summary>
        ''' Reads the flat contact list for one party through SqlSelectCommand1 and is registered
        ''' under the name its table mapping gives its rows.
        ''' </summary>
        Private daContactPrettyList As System.Data.SqlClient.SqlDataAdapter
        Private SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Every command built in the constructor is bound to this one connection. The constructor
        ''' only creates it and never opens it.
        ''' </summary>
        Private cnnHT4 As System.Data.SqlClient.SqlConnection

        ''' <summary>
        ''' This is the only adapter here given all four commands, so a DataTable it filled can be
        ''' sent back in one Update call with inserts, edits and deletes.
        ''' </summary>
        Private daContactRoles As System.Data.SqlClient.SqlDataAdapter
        Private SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
        Private SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
        Private SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
        Private SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand

        ''' <summary>
        ''' Built with a select command only, and not among the three adapters added to m_Adapters
        ''' at the end of the constructor.
        ''' </summary>
        Private daPrefGroup As System.Data.SqlClient.SqlDataAdapter
        Private cmdPrefGroup As System.Data.SqlClient.SqlCommand


        Private cmdCRTypes As System.Data.SqlClient.SqlCommand
        Private daCRTypes As System.Data.SqlClient.SqlDataAdapter

        ''' <summary>
        ''' Used only by Contact_Role_InsertForBabiesInBasket. Its parameters carry no source
        ''' columns, so each call fills them from its own arguments.
        ''' </summary>
        Private cmdBasketRoleInsert As System.Data.SqlClient.SqlCommand

        ''' <summary>
        ''' The constructor only builds objects and sets their properties. It does not contact the
        ''' server, so a bad connection string shows up on the first Open, Fill or Update and not
        ''' here.
        ''' </summary>
        Public Sub New(ByVal strConnectString As String)
            cnnHT4 = New System.Data.SqlClient.SqlConnection(strConnectString)
            Me.daContactPrettyList = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand
            Me.daContactRoles = New System.Data.SqlClient.SqlDataAdapter
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand
            Me.daPrefGroup = New System.Data.SqlClient.SqlDataAdapter
            Me.cmdPrefGroup = New System.Data.SqlClient.SqlCommand
            'daPrefGroup
            Me.daPrefGroup.SelectCommand = Me.cmdPrefGroup
            ' The mapping renames the adapter's first result set, which arrives as "Table", to a
            ' DataTable named "Preference_Group". Any further result sets would arrive as "Table1"
            ' and so on and are not mapped.
            Me.daPrefGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Preference_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("group_code", "group_code"), New System.Data.Common.DataColumnMapping("contact_role_type", "contact_role_type")})})
            'cmdPrefGroup
            Me.cmdPrefGroup.CommandText = "[procPrefGroupList]"
            Me.cmdPrefGroup.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdPrefGroup.Connection = Me.cnnHT4
            ' The only parameter is the procedure's return value, so the call takes no input.
            Me.cmdPrefGroup.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            'daContactPrettyList
            Me.daContactPrettyList.SelectCommand = Me.SqlSelectCommand1
            ' The DataTable name here, "procContactsSelectForParty", is the same string used as
            ' this adapter's key in m_Adapters.
            Me.daContactPrettyList.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procContactsSelectForParty", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PersonRoleId", "PersonRoleId"), New System.Data.Common.DataColumnMapping("FullName", "FullName"), New System.Data.Common.DataColumnMapping("Role", "Role"), New System.Data.Common.DataColumnMapping("PersonType", "PersonType"), New System.Data.Common.DataColumnMapping("role_start", "role_start"), New System.Data.Common.DataColumnMapping("contact_role_type", "contact_role_type"), New System.Data.Common.DataColumnMapping("Is_Person", "Is_Person")})})
            'SqlSelectCommand1
            Me.SqlSelectCommand1.CommandText = "dbo.[procContactsSelectForParty]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.cnnHT4
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This parameter and @ShowSystemContacts have no source column and no value set in
            ' this file, so they must be given values before the adapter fills.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            ' VarChar of size 1, so the procedure receives a single-character flag. A longer input
            ' string is cut to its first character when sent.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShowSystemContacts", System.Data.SqlDbType.VarChar, 1))
            'daContactRoles
            Me.daContactRoles.DeleteCommand = Me.SqlDeleteCommand1
            Me.daContactRoles.InsertCommand = Me.SqlInsertCommand1
            Me.daContactRoles.SelectCommand = Me.SqlSelectCommand2
            ' The mapped columns include FullName and system_use_type, but none of the insert,
            ' update or delete commands has a parameter for either, so edits to those two columns
            ' are never written back.
            Me.daContactRoles.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procContact_RoleListForParty", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("contact_id", "contact_id"), New System.Data.Common.DataColumnMapping("for_party_id", "for_party_id"), New System.Data.Common.DataColumnMapping("contact_role_type", "contact_role_type"), New System.Data.Common.DataColumnMapping("role_start", "role_start"), New System.Data.Common.DataColumnMapping("role_end", "role_end"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("FullName", "FullName")})})
            Me.daContactRoles.UpdateCommand = Me.SqlUpdateCommand1
            'SqlSelectCommand2
            Me.SqlSelectCommand2.CommandText = "[procContact_RoleListForParty]"
            Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand2.Connection = Me.cnnHT4
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            ' An output parameter. After a Fill its Value holds whatever the procedure assigns,
            ' read from the command and not from the table.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RowCount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' As in SqlSelectCommand1, this filter parameter has no source column and no value set
            ' in this file.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShowSystemContacts", System.Data.SqlDbType.VarChar, 1))
            'SqlInsertCommand1
            Me.SqlInsertCommand1.CommandText = "[procContact_RoleCreateForParty]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.cnnHT4
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Parameters built with a source column take their value, row by row, from that column
            ' of each added row when daContactRoles.Update runs the insert.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.UniqueIdentifier, 16, "contact_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.UniqueIdentifier, 16, "contact_role_type"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            ' NVarChar of 30, so a change_user_id longer than 30 characters is cut to 30 when
            ' sent.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            ' Holds the procedure's own output count for the last inserted row. The adapter's
            ' per-row check uses the rows-affected count, not this value.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RowCount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            'SqlUpdateCommand1
            Me.SqlUpdateCommand1.CommandText = "[procContact_RoleModify]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.cnnHT4
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The update sends the row's Current values. The key columns contact_id, for_party_id
            ' and contact_role_type therefore go in their edited form and not as they were read.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.UniqueIdentifier, 16, "contact_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.UniqueIdentifier, 16, "contact_role_type"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RowCount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            'SqlDeleteCommand1
            Me.SqlDeleteCommand1.CommandText = "[procContact_RoleRemove]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.cnnHT4
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete parameters read DataRowVersion.Original because a row marked Deleted has no
            ' Current version. A Current read on such a row throws.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "contact_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "for_party_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "contact_role_type", System.Data.DataRowVersion.Original, Nothing))
            ' role_start and the other non-key columns are also sent from the Original version, so
            ' the procedure sees the row exactly as it was last read or accepted.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "role_start", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "role_end", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "change_datetime", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "change_user_id", System.Data.DataRowVersion.Original, Nothing))
            ' An output parameter, so the Original row version set on it has no effect on what it
            ' returns.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RowCount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Original, Nothing))

            ' This constructor overload already sets the command text and connection. The
            ' stored-procedure type is set on the next line.
            Me.cmdBasketRoleInsert = New System.Data.SqlClient.SqlCommand("procContactRoleBasketInsert", Me.cnnHT4)
            Me.cmdBasketRoleInsert.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdBasketRoleInsert.Connection = Me.cnnHT4
            Me.cmdBasketRoleInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The four inputs have no defaults. Each call to the method assigns all four before
            ' executing.
            Me.cmdBasketRoleInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht_user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdBasketRoleInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdBasketRoleInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdBasketRoleInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30))


            Me.daCRTypes = New System.Data.SqlClient.SqlDataAdapter
            Me.cmdCRTypes = New System.Data.SqlClient.SqlCommand
            'cmdCRTypes
            Me.cmdCRTypes.CommandText = "dbo.[procContactRolesSelect]"
            Me.cmdCRTypes.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdCRTypes.Connection = Me.cnnHT4
            Me.cmdCRTypes.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' A one-character VarChar filter with no source column, so its value has to be set
            ' before daCRTypes fills.
            Me.cmdCRTypes.Parameters.Add(New System.Data.SqlClient.SqlParameter("@relation_for", System.Data.SqlDbType.VarChar, 1))
            'daCRTypes
            Me.daCRTypes.SelectCommand = Me.cmdCRTypes
            ' Maps the result into a DataTable named "Contact_Role_Types". That matches the key
            ' the adapter is registered under below.
            Me.daCRTypes.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contact_Role_Types", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("relation_used_for", "relation_used_for")})})


            'with 3 data adapters
            With Me.m_Adapters
                ' Each key is the DataTable name from that adapter's own table mapping, so a
                ' lookup by table name finds the adapter that filled it. daPrefGroup is not one of
                ' the three.
                .Add("Contact_Role_Types", Me.daCRTypes)
                .Add("procContactsSelectForParty", Me.daContactPrettyList)
                .Add("procContact_RoleListForParty", Me.daContactRoles)
            End With

        End Sub

        ''' <summary>
        ''' Runs procContactRoleBasketInsert once with the four given values and returns the
        ''' rows-affected count from ExecuteNonQuery. For example, with NOCOUNT off, a procedure
        ''' that inserts three rows and updates one returns 4.
        ''' </summary>
        Public Function Contact_Role_InsertForBabiesInBasket(ByVal ht_user_id As System.Guid, _
                                                             ByVal contact_id As System.Guid, _
                                                             ByVal contact_role_type As System.Guid, _
                                                             ByVal change_user_id As String) As Integer

            ' Assigned only by ExecuteNonQuery. If that call throws, the Return line is never
            ' reached.
            Dim retVal As Integer
            ' The parameters live on one shared command object, so calls on the same instance must
            ' not overlap or one call's values could replace another's.
            With Me.cmdBasketRoleInsert
                ' The connection is opened only when it is Closed, and in that case it is closed
                ' again after the call. A connection that was already open is left open.
                Dim openedHere As Boolean = (.Connection.State = ConnectionState.Closed)
                ' ConnectionState.Closed is the only state that triggers Open here. An
                ' already-open connection is used as it stands.
                If openedHere Then .Connection.Open()
                Try
                With .Parameters
                    ' Guid arguments are value types and are always sent as given, including
                    ' Guid.Empty.
                    .Item("@ht_user_id").Value = ht_user_id
                    .Item("@contact_id").Value = contact_id
                    .Item("@contact_role_type").Value = contact_role_type
                    ' A Nothing string leaves Value as Nothing, which SqlClient does not send at
                    ' all, unlike DBNull.Value. A procedure without a default for @change_user_id
                    ' then fails with a missing-parameter error.
                    .Item("@change_user_id").Value = change_user_id
                End With
                ' This is the total of rows affected by the procedure's statements. It is -1 when
                ' the procedure sets NOCOUNT ON, so 0 or -1 does not on its own mean nothing was
                ' inserted. A SqlException propagates, and a connection opened here is closed.
                retVal = .ExecuteNonQuery
                Finally
                    ' Because this sits in Finally, a connection opened at the start of the call
                    ' is closed even when ExecuteNonQuery throws. That keeps the shared connection
                    ' closed for the adapters that use it next.
                    If openedHere Then .Connection.Close()
                End Try
            End With

            ' Reached only when ExecuteNonQuery completed without an exception.
            Return retVal

        End Function

    End Class
End Namespace
