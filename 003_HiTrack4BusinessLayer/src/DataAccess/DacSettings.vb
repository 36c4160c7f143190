Imports System.Data.SqlClient
Namespace DataAccess
    ''' <summary>
    ''' Data accessor for settings: the Setting rows (read and written) and the lists the settings
    ''' screens choose from (parameters, users, user groups, facilities, sites). NiceParameters is
    ''' built in memory by Settings, so it has no adapter. cmdSystemUseTypeEntities lists the
    ''' entities of one system use type; SettingsDataSet runs it itself.
    ''' </summary>
    Public Class DacSettings
        Inherits DataAccessor
        ''' <summary>
        ''' sdaSetting is the only adapter in this class given insert, update and delete commands.
        ''' The other five have just a select command, so Update on their tables throws once a row
        ''' is added, changed or deleted.
        ''' </summary>
        Protected WithEvents sdaSetting As SqlDataAdapter
        Protected WithEvents SqlSelectCommand1 As SqlCommand
        Protected WithEvents SqlInsertCommand1 As SqlCommand
        Protected WithEvents SqlUpdateCommand1 As SqlCommand
        Protected WithEvents SqlDeleteCommand1 As SqlCommand
        Protected WithEvents sdaParameters As SqlDataAdapter
        Protected WithEvents SqlSelectCommand2 As SqlCommand
        Protected WithEvents sdaHTUser As SqlDataAdapter
        Protected WithEvents SqlSelectCommand3 As SqlCommand
        Protected WithEvents sdaHTUserGroup As SqlDataAdapter
        Protected WithEvents SqlSelectCommand4 As SqlCommand
        Protected WithEvents sdaFacility As SqlDataAdapter
        Protected WithEvents SqlSelectCommand5 As SqlCommand
        Protected WithEvents sdaHTSite As SqlDataAdapter
        Protected WithEvents SqlSelectCommand6 As SqlCommand
        ''' <summary>
        ''' Friend rather than Protected, and never added to m_Adapters. Code elsewhere in the
        ''' assembly reaches it through this field, and it runs on SqlConnection1 like the adapters.
        ''' </summary>
        Friend cmdSystemUseTypeEntities As SqlCommand
        ''' <summary>
        ''' Friend here, while the other accessors keep their connection Protected. Outside code in
        ''' the assembly can therefore open and close the very connection that every adapter and
        ''' command of this class uses.
        ''' </summary>
        Friend SqlConnection1 As SqlConnection
#Region " Web Form Designer Generated Code "
        ''' <summary>
        ''' Wires six adapters and one stand-alone command to a single connection. The connection
        ''' string is only stored; nothing connects until a fill, an update or an explicit Open.
        ''' </summary>
        Public Sub New(ByVal ConnectionString As String)
            MyBase.New()
            Me.sdaSetting = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
            Me.sdaParameters = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand2 = New System.Data.SqlClient.SqlCommand()
            Me.sdaHTUser = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand3 = New System.Data.SqlClient.SqlCommand()
            Me.sdaHTUserGroup = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand4 = New System.Data.SqlClient.SqlCommand()
            Me.sdaFacility = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
            Me.sdaHTSite = New System.Data.SqlClient.SqlDataAdapter()
            Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand()
            Me.SqlConnection1 = New SqlConnection()
            Me.cmdSystemUseTypeEntities = New SqlCommand()
            '
            'sdaSetting
            '
            Me.sdaSetting.DeleteCommand = Me.SqlDeleteCommand1
            Me.sdaSetting.InsertCommand = Me.SqlInsertCommand1
            Me.sdaSetting.SelectCommand = Me.SqlSelectCommand1
            ' The Setting table keeps nine columns, but NiceValue and code_id are passed by
            ' neither the insert nor the update command. Edits to those two columns stay in memory
            ' and are not written by this adapter.
            Me.sdaSetting.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Setting", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("parameter_code", "parameter_code"), New System.Data.Common.DataColumnMapping("obj_id", "obj_id"), New System.Data.Common.DataColumnMapping("obj_type", "obj_type"), New System.Data.Common.DataColumnMapping("value", "value"), New System.Data.Common.DataColumnMapping("NiceValue", "NiceValue"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("code_id", "code_id")})})
            Me.sdaSetting.UpdateCommand = Me.SqlUpdateCommand1
            '
            'SqlSelectCommand1
            '
            Me.SqlSelectCommand1.CommandText = "[procSettingList]"
            Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand1.Connection = Me.SqlConnection1
            ' procSettingList gets no filter argument from this code, so any narrowing of the rows
            ' it returns is up to the procedure itself.
            Me.SqlSelectCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'SqlInsertCommand1
            '
            Me.SqlInsertCommand1.CommandText = "[procSettingInsert]"
            Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlInsertCommand1.Connection = Me.SqlConnection1
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The four-argument constructor binds each parameter to the named column's Current
            ' value. @id comes from the row and is not read back afterwards, so a new Setting row
            ' must already hold its Guid when Update runs.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parameter_code", System.Data.SqlDbType.UniqueIdentifier, 16, "parameter_code"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.VarChar, 50, "obj_type"))
            ' Size 4096 caps what is sent. SqlClient trims a longer string to the parameter's
            ' Size, so a 5000-character value reaches the procedure as its first 4096 characters.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 4096, "value"))
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            ' change_user_id is NVarChar 30 while the other text fields are VarChar. A user id of
            ' 31 or more characters is cut to 30 when sent.
            Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlUpdateCommand1
            '
            Me.SqlUpdateCommand1.CommandText = "[procSettingModify]"
            Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' The update binds @id to the row's Current version. If a loaded row's id is edited,
            ' the new value is sent, not the one originally read.
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parameter_code", System.Data.SqlDbType.UniqueIdentifier, 16, "parameter_code"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.VarChar, 50, "obj_type"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 4096, "value"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
            Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
            '
            'SqlDeleteCommand1
            '
            Me.SqlDeleteCommand1.CommandText = "[procSettingDelete]"
            Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Delete reads id from the Original row version because a Deleted DataRow has no
            ' Current version. Asking for Current on such a row throws, so this must stay
            ' Original.
            Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
            '
            'sdaParameters
            '
            Me.sdaParameters.SelectCommand = Me.SqlSelectCommand2
            ' Loaded only, through procParametersList. All eleven mappings are identities, so the
            ' view's own names, including the four *_settable columns, system_wide_default and
            ' data_domain, become the DataTable's column names.
            Me.sdaParameters.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "vwParameters", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("nice_task_area", "nice_task_area"), New System.Data.Common.DataColumnMapping("nice_param_name", "nice_param_name"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("site_settable", "site_settable"), New System.Data.Common.DataColumnMapping("group_settable", "group_settable"), New System.Data.Common.DataColumnMapping("user_settable", "user_settable"), New System.Data.Common.DataColumnMapping("facility_settable", "facility_settable"), New System.Data.Common.DataColumnMapping("system_wide_default", "system_wide_default"), New System.Data.Common.DataColumnMapping("data_domain", "data_domain"), New System.Data.Common.DataColumnMapping("UIentry_type", "UIentry_type")})})
            '
            'SqlSelectCommand2
            '
            Me.SqlSelectCommand2.CommandText = "[procParametersList]"
            Me.SqlSelectCommand2.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand2.Connection = Me.SqlConnection1
            Me.SqlSelectCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'sdaHTUser
            '
            Me.sdaHTUser.SelectCommand = Me.SqlSelectCommand3
            ' HTUser rows come back with every mapped column, password and
            ' password_expiration_date included. With no update command on this adapter, changes
            ' to them cannot be written back through it.
            Me.sdaHTUser.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HTUser", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("username", "username"), New System.Data.Common.DataColumnMapping("password", "password"), New System.Data.Common.DataColumnMapping("password_expiration_date", "password_expiration_date"), New System.Data.Common.DataColumnMapping("days_to_expire", "days_to_expire"), New System.Data.Common.DataColumnMapping("active", "active"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("known_to_site_id", "known_to_site_id")})})
            '
            'SqlSelectCommand3
            '
            Me.SqlSelectCommand3.CommandText = "[procHTUserList]"
            Me.SqlSelectCommand3.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand3.Connection = Me.SqlConnection1
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' @id has no source column. The caller sets it before a fill; left at Nothing, it is
            ' left out of the call, and the procedure's default decides the result.
            Me.SqlSelectCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'sdaHTUserGroup
            '
            Me.sdaHTUserGroup.SelectCommand = Me.SqlSelectCommand4
            ' User groups come from procAllUserGroupList, which is called with no argument besides
            ' the return value.
            Me.sdaHTUserGroup.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HTUserGroup", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
            '
            'SqlSelectCommand4
            '
            Me.SqlSelectCommand4.CommandText = "[procAllUserGroupList]"
            Me.SqlSelectCommand4.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand4.Connection = Me.SqlConnection1
            Me.SqlSelectCommand4.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'sdaFacility
            '
            Me.sdaFacility.SelectCommand = Me.SqlSelectCommand5
            ' Each Facility row is flat: address lines, city, state, zip, phone number and contact
            ' sit in the same row beside address_id and phone_id rather than in separate tables.
            Me.sdaFacility.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facility", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("ph_number", "ph_number"), New System.Data.Common.DataColumnMapping("line_1", "line_1"), New System.Data.Common.DataColumnMapping("line_2", "line_2"), New System.Data.Common.DataColumnMapping("line_3", "line_3"), New System.Data.Common.DataColumnMapping("city", "city"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("zip", "zip"), New System.Data.Common.DataColumnMapping("contact", "contact"), New System.Data.Common.DataColumnMapping("facility_type", "facility_type"), New System.Data.Common.DataColumnMapping("address_id", "address_id"), New System.Data.Common.DataColumnMapping("phone_id", "phone_id")})})
            '
            'SqlSelectCommand5
            '
            Me.SqlSelectCommand5.CommandText = "[procFacilityList]"
            Me.SqlSelectCommand5.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand5.Connection = Me.SqlConnection1
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16))
            ' @ddOnly is a one-character VarChar with no source column. Like @id above, it must be
            ' set by the caller before a fill or it is omitted from the call.
            Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ddOnly", System.Data.SqlDbType.VarChar, 1))
            '
            'sdaHTSite
            '
            Me.sdaHTSite.SelectCommand = Me.SqlSelectCommand6
            ' HTSite rows include deleted and visibility columns as returned. procHTSiteList takes
            ' no argument here, so any filtering on them happens in the procedure or after the
            ' fill.
            Me.sdaHTSite.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "HTSite", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("is_person", "is_person"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("entered_on", "entered_on")})})
            '
            'SqlSelectCommand6
            '
            Me.SqlSelectCommand6.CommandText = "[procHTSiteList]"
            Me.SqlSelectCommand6.CommandType = System.Data.CommandType.StoredProcedure
            Me.SqlSelectCommand6.Connection = Me.SqlConnection1
            Me.SqlSelectCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            '
            'cmdSystemUseTypeEntities
            '
            Me.cmdSystemUseTypeEntities.CommandText = "[procSystemUseTypeEntities]"
            ' Unlike an adapter fill, executing a SqlCommand does not open its connection.
            ' SqlConnection1 must be open before this command runs, or the call throws
            ' InvalidOperationException.
            Me.cmdSystemUseTypeEntities.CommandType = System.Data.CommandType.StoredProcedure
            Me.cmdSystemUseTypeEntities.Connection = Me.SqlConnection1
            Me.cmdSystemUseTypeEntities.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
            ' Both arguments are Guids with no source column and are set for each call. One left
            ' at Nothing is not sent, so the procedure's default for it applies.
            Me.cmdSystemUseTypeEntities.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.UniqueIdentifier, 16))
            Me.cmdSystemUseTypeEntities.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
            '
            'SqlConnection1
            '
            Me.SqlConnection1.ConnectionString = ConnectionString
            '
            'Add Adapters to Global Collection
            '
            m_Adapters.Add("Setting", sdaSetting)
            ' The six keys equal the table names in the adapters' mappings.
            ' cmdSystemUseTypeEntities is registered in no base collection.
            m_Adapters.Add("vwParameters", sdaParameters)
            m_Adapters.Add("HTUser", sdaHTUser)
            m_Adapters.Add("HTUserGroup", sdaHTUserGroup)
            m_Adapters.Add("Facility", sdaFacility)
            m_Adapters.Add("HTSite", sdaHTSite)
        End Sub
#End Region
    End Class
End Namespace
