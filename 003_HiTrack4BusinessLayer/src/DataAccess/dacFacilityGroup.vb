' Sets up ADO.NET data adapters for facility groups, the facilities in each group, and the users
' linked to each group. Every adapter runs stored procedures over one shared SQL Server
' connection. The constructor first creates all adapters and commands, then points each command at
' the connection and binds its parameters to columns of the DataTable named by its adapter's table
' mapping. Three adapters have select, insert, update and delete commands, so rows changed in a
' DataSet can be written back; the two lookup adapters have only a select command, whose group id
' a caller must set. Finally each adapter is added to the inherited m_Adapters collection under
' the DataTable name its mapping produces.
Namespace DataAccess
    ''' <summary>
    ''' Its only state is the connection, adapters and commands built in the constructor, and the
    ''' connection string is its only outside input.
    ''' </summary>
    Public Class dacFacilityGroup
        Inherits DataAccessor

        ''' <summary>
        ''' Shared by every command below. Nothing here opens it: a DataAdapter opens a closed
        ''' connection for Fill or Update and closes it again afterwards.
        ''' </summary>
        Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
        ''' <summary>
        ''' Reads and writes the Facility_Group table through the four procFacilityGroup procedures.
        ''' </summary>
        Friend WithEvents daFacilityGroup As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Reads and writes Facility_In_Group rows, each pairing a group_id with a facility_id,
        ''' with no other columns.
        ''' </summary>
        Friend WithEvents daFacilityInGroup As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Despite its name, this is the delete command of daFacilityGroup. SqlDeleteCommand1
        ''' belongs to daFacilityInGroup, so the numbers in these field names do not follow the
        ''' tables.
        ''' </summary>
        Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Reads and writes HT_User_uses_Facility_Group rows, each pairing a group_id with a
        ''' user_id.
        ''' </summary>
        Friend WithEvents daHTUserUsesFacilityGroup As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlSelectCommand3 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlInsertCommand3 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlUpdateCommand3 As System.Data.SqlClient.SqlCommand
        Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Read-only lookup adapter with only a select command, so rows filled through it cannot be
        ''' written back through it.
        ''' </summary>
        Friend WithEvents daFacilitiesInGroup As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlSelectCommand4 As System.Data.SqlClient.SqlCommand
        ''' <summary>
        ''' Read-only like daFacilitiesInGroup and mapped to the same two columns, but it runs
        ''' procFacilitiesNotInGroup.
        ''' </summary>
        Friend WithEvents daFacilitiesNotInGroup As System.Data.SqlClient.SqlDataAdapter
        Friend WithEvents SqlSelectCommand5 As System.Data.SqlClient.SqlCommand

        ''' <summary>
        ''' connectString goes unchecked into the shared connection, so a bad string only fails when
        ''' an adapter first opens the connection.
        ''' </summary>
        Public Sub New(ByVal connectString As String)
            MyBase.New()
            ' Every object is created before any is configured, because the setup below assigns
            ' commands to adapters and the connection to commands across groups.
            Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
            Me.daFacilityGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.daFacilityInGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.daHTUserUsesFacilityGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.daFacilitiesInGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
            Me.daFacilitiesNotInGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = connectString
            '
            'daFacilityGroup
            '
            Me.daFacilityGroup.DeleteCommand = Me.SqlCommand1
            ' With these three lines and the delete command above, all four commands of this
            ' adapter are set, and Update can send added, modified and deleted Facility_Group
            ' rows.
            Me.daFacilityGroup.InsertCommand = Me.SqlInsertCommand1
            Me.daFacilityGroup.SelectCommand = Me.SqlSelectCommand1
            ' Fill names the first result set "Table"; this mapping renames it to Facility_Group,
            ' so rows land in a DataTable of that name. The column mappings keep id,
            ' date_obsoleted and description under their own names.
            Me.daFacilityGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facility_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("description", "description")})})
            Me.daFacilityGroup.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlCommand1
            '
            Me.SqlCommand1.CommandText = "[procFacilityGroupDelete]"
            ' StoredProcedure makes CommandText the procedure name; the square brackets only quote
            ' that name.
            Me.SqlCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlCommand1.Connection = Me.SqlConnection1
            ' Each command has this parameter. After execution it holds the procedure's integer
            ' return code. Its source column is empty, so it is never copied into a row.
            Me.SqlCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Bound to the Original version of id, so the delete targets the key the row had when
            ' loaded even if id was edited in memory. A deleted row has no Current version to read
            ' anyway.
            Me.SqlCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procFacilityGroupInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The short constructor leaves the direction as Input and the row version as Current,
            ' so Update fills these values from the new row as it stands.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
            ' The size of 1024 limits what is sent for description; SqlClient cuts longer strings
            ' to that length instead of raising an error.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procFacilityGroupSelect]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Fill has no row to read id from, so the SourceColumn is ignored there. A caller must
            ' set this parameter's Value before calling Fill.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procFacilityGroupUpdate]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 1024, "description"))
            ' The update sends both the current id and @Original_id from the loaded row. The
            ' procedure can then find the row by its old key even when id itself was changed.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            '
            'daFacilityInGroup
            '
            Me.daFacilityInGroup.DeleteCommand = Me.SqlDeleteCommand1
            Me.daFacilityInGroup.InsertCommand = Me.SqlInsertCommand2
            Me.daFacilityInGroup.SelectCommand = Me.SqlSelectCommand2
            ' Fill puts rows into a DataTable named Facility_In_Group, with group_id and
            ' facility_id kept under their own names.
            Me.daFacilityInGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facility_In_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("group_id", "group_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id")})})
            Me.daFacilityInGroup.UpdateCommand = Me.SqlUpdateCommand2
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procFacilityInGroupDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Both halves of the pair come from the Original row version. Deleting a row
            ' identifies the exact link that was loaded, not values edited afterwards.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "group_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlInsertCommand2
            '
            Me.SqlInsertCommand2.CommandText = "[procFacilityInGroupInsert]"
            Me.SqlInsertCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand2.Connection = Me.SqlConnection1
            Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Insert values come from the Current version of the new row, so a link is created
            ' with whatever group and facility ids the row holds when Update runs.
            Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            '
            'SqlSelectCommand2
            '
            Me.SqlSelectCommand2.CommandText = "[procFacilityInGroupSelect]"
            Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand2.Connection = Me.SqlConnection1
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Both filter values must be set by a caller before Fill, since their source columns
            ' only apply during Update.
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            '
            'SqlUpdateCommand2
            '
            Me.SqlUpdateCommand2.CommandText = "[procFacilityInGroupUpdate]"
            Me.SqlUpdateCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
            ' As with daFacilityGroup, current and original keys are both sent, so a changed group
            ' or facility id can be matched against the pair originally loaded.
            Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "group_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'daHTUserUsesFacilityGroup
            '
            Me.daHTUserUsesFacilityGroup.DeleteCommand = Me.SqlDeleteCommand2
            Me.daHTUserUsesFacilityGroup.InsertCommand = Me.SqlInsertCommand3
            Me.daHTUserUsesFacilityGroup.SelectCommand = Me.SqlSelectCommand3
            ' Fill puts rows into HT_User_uses_Facility_Group, keyed by the group_id and user_id
            ' pair.
            Me.daHTUserUsesFacilityGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HT_User_uses_Facility_Group", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("group_id", "group_id"), New System.Data.Common.DataColumnMapping("user_id", "user_id")})})
            Me.daHTUserUsesFacilityGroup.UpdateCommand = Me.SqlUpdateCommand3
            '
            'SqlDeleteCommand2
            '
            Me.SqlDeleteCommand2.CommandText = "[procHTUserUsesFacilityGroupDelete]"
            Me.SqlDeleteCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Like the Facility_In_Group delete, the two key columns are taken from the Original
            ' version, so the link loaded from the database is the one removed.
            Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "group_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "user_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'SqlInsertCommand3
            '
            Me.SqlInsertCommand3.CommandText = "[procHTUserUsesFacilityGroupInsert]"
            Me.SqlInsertCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand3.Connection = Me.SqlConnection1
            Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            ' The insert takes group_id and user_id from the row's current values.
            Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_id"))
            '
            'SqlSelectCommand3
            '
            Me.SqlSelectCommand3.CommandText = "[procHTUserUsesFacilityGroupSelect]"
            Me.SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand3.Connection = Me.SqlConnection1
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Filter parameters for the select; Fill ignores the source columns, so their values
            ' must be set by a caller first.
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_id"))
            '
            'SqlUpdateCommand3
            '
            Me.SqlUpdateCommand3.CommandText = "[procHTUserUsesFacilityGroupUpdate]"
            Me.SqlUpdateCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_id", System.Data.SqlDbType.UniqueIdentifier, 16, "group_id"))
            Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_id", System.Data.SqlDbType.UniqueIdentifier, 16, "user_id"))
            ' Original group and user ids let the update procedure find the link by its loaded key
            ' while @group_id and @user_id carry the new values.
            Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_group_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "group_id", System.Data.DataRowVersion.Original, Nothing))
            Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_user_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "user_id", System.Data.DataRowVersion.Original, Nothing))
            '
            'daFacilitiesInGroup
            '
            Me.daFacilitiesInGroup.SelectCommand = Me.SqlSelectCommand4
            ' The result set is mapped to a DataTable named after the procedure itself, keeping
            ' party_name and id under their own names.
            Me.daFacilitiesInGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procFacilitiesInGroup", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("id", "id")})})
            '
            'SqlSelectCommand4
            '
            Me.SqlSelectCommand4.CommandText = "[procFacilitiesInGroup]"
            Me.SqlSelectCommand4.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand4.Connection = Me.SqlConnection1
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' This constructor sets no source column, so the group id can only come from a caller
            ' setting Value before Fill. Without a value, SqlClient does not send the parameter at
            ' all.
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_group_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'daFacilitiesNotInGroup
            '
            Me.daFacilitiesNotInGroup.SelectCommand = Me.SqlSelectCommand5
            ' Same two columns as procFacilitiesInGroup, but into a separate DataTable named
            ' procFacilitiesNotInGroup, so both lists can sit in one DataSet.
            Me.daFacilitiesNotInGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procFacilitiesNotInGroup", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("id", "id")})})
            '
            'SqlSelectCommand5
            '
            Me.SqlSelectCommand5.CommandText = "[procFacilitiesNotInGroup]"
            Me.SqlSelectCommand5.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand5.Connection = Me.SqlConnection1
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' As with procFacilitiesInGroup, @facility_group_id has no source column and must be
            ' given a value by the caller.
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_group_id", System.Data.SqlDbType.UniqueIdentifier, 16))

            ' Each key here is exactly the DataTable name that the adapter's mapping produces. If
            ' a mapping's table name is changed, its key must change too, or the key will name a
            ' table the adapter does not fill.
            m_Adapters.Add("Facility_Group", Me.daFacilityGroup)
            m_Adapters.Add("Facility_In_Group", Me.daFacilityInGroup)
            m_Adapters.Add("HT_User_uses_Facility_Group", Me.daHTUserUsesFacilityGroup)
            ' The two read-only adapters are added like the others, but they have no insert,
            ' update or delete command to write changes back.
            m_Adapters.Add("procFacilitiesInGroup", Me.daFacilitiesInGroup)
            m_Adapters.Add("procFacilitiesNotInGroup", Me.daFacilitiesNotInGroup)
        End Sub

    End Class
End Namespace
