' Configures one SqlDataAdapter that reads, inserts, updates and deletes a baby's detail record
' through four stored procedures, then stores it in the inherited m_Adapters collection under the
' key procBabyDetailSelect. All four commands share one SqlConnection built from the constructor's
' connection string, and the adapter opens and closes it around each fill or update. Insert,
' update and delete parameters are bound to DataTable columns by name. The rows filled by the
' select are therefore the rows whose changes later drive the other three procedures. The select's
' parameter list depends on which database the connection string points to.
Namespace DataAccess
Public Class DacBabyDetail
    Inherits DataAccessor
    ''' <summary>
    ''' All four commands share this connection, which gets its connection string once in the
    ''' constructor.
    ''' </summary>
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' This adapter owns the four commands below and is the object placed in m_Adapters.
    ''' </summary>
    Friend WithEvents daBabyDetail As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents cmdBabyDetailSelect As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyDetailInsert As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyDetailUpdate As System.Data.SqlClient.SqlCommand
    Friend WithEvents cmdBabyDetailDelete As System.Data.SqlClient.SqlCommand

    ''' <summary>
    ''' Every command gets its connection, text and parameters before the adapter is registered on
    ''' the last line. Code that later fetches the adapter from m_Adapters receives it fully
    ''' configured.
    ''' </summary>
    Public Sub New(ByVal connectionString As String)
        MyBase.New()
        SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        daBabyDetail = New System.Data.SqlClient.SqlDataAdapter()
        cmdBabyDetailSelect = New System.Data.SqlClient.SqlCommand()
        cmdBabyDetailInsert = New System.Data.SqlClient.SqlCommand()
        cmdBabyDetailUpdate = New System.Data.SqlClient.SqlCommand()
        cmdBabyDetailDelete = New System.Data.SqlClient.SqlCommand()
        SqlConnection1.ConnectionString = connectionString

        '
        'daBabyDetail
        '
        Me.daBabyDetail.InsertCommand = Me.cmdBabyDetailInsert
        Me.daBabyDetail.SelectCommand = Me.cmdBabyDetailSelect
        Me.daBabyDetail.UpdateCommand = Me.cmdBabyDetailUpdate
        Me.daBabyDetail.DeleteCommand = Me.cmdBabyDetailDelete
        ' The first unnamed result set, which ADO.NET calls Table, maps to a DataTable named
        ' procBabyDetailSelect, and each listed column keeps its own name. A fill without a source
        ' table name therefore creates that table. Returned columns not listed here still pass
        ' through under their own names.
        Me.daBabyDetail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procBabyDetailSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("nursery_level_code", "nursery_level_code"), New System.Data.Common.DataColumnMapping("total_days_in_any_nicu", "total_days_in_any_nicu"), New System.Data.Common.DataColumnMapping("current_location", "current_location"), New System.Data.Common.DataColumnMapping("parent_screening_consent", "parent_screening_consent"), New System.Data.Common.DataColumnMapping("parent_data_sharing_consent", "parent_data_sharing_consent"), New System.Data.Common.DataColumnMapping("responsible_facility", "responsible_facility"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("deceased_date_dy", "deceased_date_dy"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("deceased", "deceased"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber"), New System.Data.Common.DataColumnMapping("birth_datetime", "birth_datetime"), New System.Data.Common.DataColumnMapping("gestation_period", "gestation_period"), New System.Data.Common.DataColumnMapping("brn", "brn"), New System.Data.Common.DataColumnMapping("weight", "weight"), New System.Data.Common.DataColumnMapping("multiple", "multiple"), New System.Data.Common.DataColumnMapping("birth_order", "birth_order"), New System.Data.Common.DataColumnMapping("birthing_facility_id", "birthing_facility_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("baby_ehdi_stage", "baby_ehdi_stage"), New System.Data.Common.DataColumnMapping("tracking_status", "tracking_status"), New System.Data.Common.DataColumnMapping("tstatus_change_datetime", "tstatus_change_datetime"), New System.Data.Common.DataColumnMapping("med_id_info", "med_id_info")})})

        '
        'cmdBabyDetailSelect
        '
        Me.cmdBabyDetailSelect.CommandText = "procBabyDetailSelect"
        Me.cmdBabyDetailSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyDetailSelect.Connection = Me.SqlConnection1
        ' @RETURN_VALUE receives the procedure's integer return code after execution. That code is
        ' read from this parameter, not from the result set.
        Me.cmdBabyDetailSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' @babyId and @facility_id have no source column, so their values must be set on the
        ' command before each fill.
        Me.cmdBabyDetailSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@babyId", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdBabyDetailSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        ' Common.IsHiTrack5DB decides from the connection string whether the select also takes
        ' @user_id. Code that sets values by name must not assume @user_id is always present.
        If Common.IsHiTrack5DB(connectionString) Then
            Me.cmdBabyDetailSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@user_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        End If
        '
        'cmdBabyDetailInsert
        '
        Me.cmdBabyDetailInsert.CommandText = "[procBabyDetailInsert]"
        Me.cmdBabyDetailInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyDetailInsert.Connection = Me.SqlConnection1
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' Each parameter names a source column, and during Update the adapter copies that column's
        ' Current value from every added row. The inserted rows must therefore also carry columns
        ' that are absent from the select mapping, such as baby_state and protocol_id.
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        ' Each VarChar size caps what is sent, so a 60-character last name reaches the procedure
        ' as its first 50 characters.
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime", System.Data.SqlDbType.DateTime, 8, "birth_datetime"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 40, "IDNumber"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_state", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_state"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, "protocol_id"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.UniqueIdentifier, 16, "nursery_level_code"))
        ' TinyInt holds 0 to 255, and this range applies to total_days_in_any_nicu,
        ' gestation_period, birth_order and the deceased day and month. A value of 300 fails when
        ' the command runs.
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_days_in_any_nicu", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "total_days_in_any_nicu", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@current_location", System.Data.SqlDbType.VarChar, 64, "current_location"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_screening_consent", System.Data.SqlDbType.VarChar, 1, "parent_screening_consent"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_data_sharing_consent", System.Data.SqlDbType.VarChar, 1, "parent_data_sharing_consent"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 1, "deceased"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 1, "gender"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gestation_period", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "gestation_period", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@brn", System.Data.SqlDbType.VarChar, 20, "brn"))
        ' SmallInt holds -32768 to 32767, so a weight of 3400 fits but 40000 fails on execution.
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@weight", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, 5, 0, "weight", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@multiple", System.Data.SqlDbType.VarChar, 1, "multiple"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "birth_order", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthing_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birthing_facility_id"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_ehdi_stage", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_ehdi_stage"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tracking_status", System.Data.SqlDbType.UniqueIdentifier, 16, "tracking_status"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tstatus_change_datetime", System.Data.SqlDbType.DateTime, 8, "tstatus_change_datetime"))
        ' The deceased date travels as separate day, month and year values. The year is SmallInt
        ' so that a four-digit year fits.
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, "deceased_date_dy"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.cmdBabyDetailInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        '
        'cmdBabyDetailUpdate
        '
        Me.cmdBabyDetailUpdate.CommandText = "procBabyDetailUpdate"
        Me.cmdBabyDetailUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyDetailUpdate.Connection = Me.SqlConnection1
        ' Update binds most of the same columns as insert. It sends no baby_state, tracking_status
        ' or tstatus_change_datetime, and adds the responsible-facility,
        ' original-birthing-facility and centralized_db parameters.
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime", System.Data.SqlDbType.DateTime, 8, "birth_datetime"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 40, "IDNumber"))
        ' The parameter name differs from its column here, because @resp_facility_id is read from
        ' the row's responsible_facility column.
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "responsible_facility"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_id", System.Data.SqlDbType.UniqueIdentifier, 16, "protocol_id"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.UniqueIdentifier, 16, "nursery_level_code"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_days_in_any_nicu", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "total_days_in_any_nicu", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@current_location", System.Data.SqlDbType.VarChar, 64, "current_location"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_screening_consent", System.Data.SqlDbType.VarChar, 1, "parent_screening_consent"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_data_sharing_consent", System.Data.SqlDbType.VarChar, 1, "parent_data_sharing_consent"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 1, "deceased"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 1, "gender"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gestation_period", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "gestation_period", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@brn", System.Data.SqlDbType.VarChar, 20, "brn"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@weight", System.Data.SqlDbType.SmallInt, 2, System.Data.ParameterDirection.Input, False, 5, 0, "weight", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@multiple", System.Data.SqlDbType.VarChar, 1, "multiple"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_order", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, 3, 0, "birth_order", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthing_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birthing_facility_id"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_ehdi_stage", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_ehdi_stage"))
        ' This parameter is bound to the same column as @birthing_facility_id but with
        ' DataRowVersion.Original. The procedure therefore receives both the value loaded by the
        ' select and the edited value, and can tell whether it changed. After AcceptChanges the
        ' two are equal.
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@orig_birthing_facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, 0, 0, "birthing_facility_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, "deceased_date_dy"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        ' With no source column, the adapter never fills @centralized_db from a row. Its Value is
        ' whatever was set on the command before Update, and it is the same for every row in that
        ' call.
        Me.cmdBabyDetailUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized_db", System.Data.SqlDbType.VarChar, 1))
        '
        'cmdBabyDetailDelete
        '
        Me.cmdBabyDetailDelete.CommandText = "procBabyDelete"
        Me.cmdBabyDetailDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdBabyDetailDelete.Connection = Me.SqlConnection1
        Me.cmdBabyDetailDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, 10, 0, "", System.Data.DataRowVersion.Current, Nothing))
        ' procBabyDelete takes only the key, which is read from the row's id column.
        Me.cmdBabyDetailDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        ' The key equals the DataTable name from the mapping above, so the adapter and the table
        ' it fills share one name.
        m_Adapters.Add("procBabyDetailSelect", daBabyDetail)
    End Sub 'New

End Class
End Namespace
