Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Namespace DataAccess
Public Class DacEventTestFreq
    Inherits DataAccessor


#Region " Windows Form Designer generated code "

	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents daEvent As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents cmdEventSelect As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdEventInsert As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdEventUpdate As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdEventDelete As System.Data.SqlClient.SqlCommand
	Friend WithEvents daTest As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents cmdTestSelect As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdTestInsert As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdTestUpdate As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdTestDelete As System.Data.SqlClient.SqlCommand
	Friend WithEvents daFreq As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents cmdFreqSelect As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdFreqInsert As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdFreqUpdate As System.Data.SqlClient.SqlCommand
	Friend WithEvents cmdFreqDelete As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlDataAdapterAgm As System.Data.SqlClient.SqlDataAdapter
	Friend WithEvents SqlSelectCommandAgm As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlInsertCommandAgm As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlUpdateCommandAgm As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommandAgm As System.Data.SqlClient.SqlCommand

#End Region

	Sub New(ByVal connectionString As String)
		MyBase.New()

        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        Me.daEvent = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdEventSelect = New System.Data.SqlClient.SqlCommand
        Me.cmdEventInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdEventUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdEventDelete = New System.Data.SqlClient.SqlCommand
        Me.daTest = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdTestSelect = New System.Data.SqlClient.SqlCommand
        Me.cmdTestInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdTestUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdTestDelete = New System.Data.SqlClient.SqlCommand
        Me.daFreq = New System.Data.SqlClient.SqlDataAdapter
        Me.cmdFreqSelect = New System.Data.SqlClient.SqlCommand
        Me.cmdFreqInsert = New System.Data.SqlClient.SqlCommand
        Me.cmdFreqUpdate = New System.Data.SqlClient.SqlCommand
        Me.cmdFreqDelete = New System.Data.SqlClient.SqlCommand
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = connectionString
        '
        'daEvent
        '
        Me.daEvent.DeleteCommand = Me.cmdEventDelete
        Me.daEvent.InsertCommand = Me.cmdEventInsert
        Me.daEvent.SelectCommand = Me.cmdEventSelect
        Me.daEvent.UpdateCommand = Me.cmdEventUpdate
        '
        'cmdEventSelect
        '
        Me.cmdEventSelect.CommandText = "[procEventListForBabyTest]"
        Me.cmdEventSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEventSelect.Connection = Me.SqlConnection1
        Me.cmdEventSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEventSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdEventSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1))
        '
        'cmdEventInsert
        '
        Me.cmdEventInsert.CommandText = "[procEventInsert]"
        Me.cmdEventInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEventInsert.Connection = Me.SqlConnection1
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "medical_person_id"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.UniqueIdentifier, 16, "event_status_code"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.UniqueIdentifier, 16, "stage_code"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.UniqueIdentifier, 16, "nursery_level_code"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1, "event_type"))
        Me.cmdEventInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'cmdEventUpdate
        '
        Me.cmdEventUpdate.CommandText = "[procEventUpdate]"
        Me.cmdEventUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEventUpdate.Connection = Me.SqlConnection1
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, "facility_id"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "medical_person_id"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.UniqueIdentifier, 16, "event_status_code"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.UniqueIdentifier, 16, "stage_code"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.UniqueIdentifier, 16, "nursery_level_code"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1, "event_type"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdEventUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        '
        'cmdEventDelete
        '
        Me.cmdEventDelete.CommandText = "[procEventDelete]"
        Me.cmdEventDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEventDelete.Connection = Me.SqlConnection1
        Me.cmdEventDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEventDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTest
        '
        Me.daTest.DeleteCommand = Me.cmdTestDelete
        Me.daTest.InsertCommand = Me.cmdTestInsert
        Me.daTest.SelectCommand = Me.cmdTestSelect
        Me.daTest.UpdateCommand = Me.cmdTestUpdate
        '
        'cmdTestSelect
        '
        Me.cmdTestSelect.CommandText = "[procTestListForBaby]"
        Me.cmdTestSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdTestSelect.Connection = Me.SqlConnection1
        Me.cmdTestSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdTestSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1))
        '
        'cmdTestInsert
        '
        Me.cmdTestInsert.CommandText = "[procTestInsert]"
        Me.cmdTestInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdTestInsert.Connection = Me.SqlConnection1
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "event_id"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_type", System.Data.SqlDbType.UniqueIdentifier, 16, "test_type"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@screener_id", System.Data.SqlDbType.UniqueIdentifier, 16, "screener_id"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.UniqueIdentifier, 16, "result"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_invalid", System.Data.SqlDbType.VarChar, 1, "test_invalid"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason_for_invalid", System.Data.SqlDbType.VarChar, 20, "reason_for_invalid"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_vs_tone", System.Data.SqlDbType.VarChar, 1, "click_vs_tone"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conduction", System.Data.SqlDbType.VarChar, 1, "conduction"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tymp_probe_frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "tymp_probe_frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@equip_test_id", System.Data.SqlDbType.VarChar, 20, "equip_test_id"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_source_id", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "merge_source_id", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_date", System.Data.SqlDbType.DateTime, 8, "test_date"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "test_change_user_id"))
        Me.cmdTestInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@scale", System.Data.SqlDbType.Char, 1, "scale"))
        '
        'cmdTestUpdate
        '
        Me.cmdTestUpdate.CommandText = "[procTestUpdate]"
        Me.cmdTestUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdTestUpdate.Connection = Me.SqlConnection1
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "event_id"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_type", System.Data.SqlDbType.UniqueIdentifier, 16, "test_type"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@screener_id", System.Data.SqlDbType.UniqueIdentifier, 16, "screener_id"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 1, "ear"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.UniqueIdentifier, 16, "result"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_invalid", System.Data.SqlDbType.VarChar, 1, "test_invalid"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason_for_invalid", System.Data.SqlDbType.VarChar, 20, "reason_for_invalid"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_vs_tone", System.Data.SqlDbType.VarChar, 1, "click_vs_tone"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conduction", System.Data.SqlDbType.VarChar, 1, "conduction"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tymp_probe_frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "tymp_probe_frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@equip_test_id", System.Data.SqlDbType.VarChar, 20, "equip_test_id"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_source_id", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "merge_source_id", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_date", System.Data.SqlDbType.DateTime, 8, "test_date"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "test_change_datetime"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "test_change_user_id"))
        Me.cmdTestUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@scale", System.Data.SqlDbType.Char, 1, "scale"))
        '
        'cmdTestDelete
        '
        Me.cmdTestDelete.CommandText = "[procTestDelete]"
        Me.cmdTestDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdTestDelete.Connection = Me.SqlConnection1
        Me.cmdTestDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdTestDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "test_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFreq
        '
        Me.daFreq.DeleteCommand = Me.cmdFreqDelete
        Me.daFreq.InsertCommand = Me.cmdFreqInsert
        Me.daFreq.SelectCommand = Me.cmdFreqSelect
        Me.daFreq.UpdateCommand = Me.cmdFreqUpdate
        '
        'cmdFreqSelect
        '
        Me.cmdFreqSelect.CommandText = "[procFrequencyMeasurementListForBaby]"
        Me.cmdFreqSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdFreqSelect.Connection = Me.SqlConnection1
        Me.cmdFreqSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdFreqSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 1))
        '
        'cmdFreqInsert
        '
        Me.cmdFreqInsert.CommandText = "[procFrequencyMeasurementInsert]"
        Me.cmdFreqInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdFreqInsert.Connection = Me.SqlConnection1
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "db_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.UniqueIdentifier, 16, "db_level_qualifier"))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 1, "masked"))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "percentage_correct", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 1, "frequency_type"))
        Me.cmdFreqInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdFreqUpdate
        '
        Me.cmdFreqUpdate.CommandText = "[procFrequencyMeasurementUpdate]"
        Me.cmdFreqUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdFreqUpdate.Connection = Me.SqlConnection1
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "frequency", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(10, Byte), CType(0, Byte), "db_level", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.UniqueIdentifier, 16, "db_level_qualifier"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 1, "masked"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(3, Byte), CType(0, Byte), "percentage_correct", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 1, "frequency_type"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdFreqUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.VarChar, 30, "change_user_id"))
        '
        'cmdFreqDelete
        '
        Me.cmdFreqDelete.CommandText = "[procFrequencyMeasurementDelete]"
        Me.cmdFreqDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdFreqDelete.Connection = Me.SqlConnection1
        Me.cmdFreqDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdFreqDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlDataAdapterAgm
        '
        Me.SqlDataAdapterAgm = New System.Data.SqlClient.SqlDataAdapter
        Me.SqlSelectCommandAgm = New System.Data.SqlClient.SqlCommand
        Me.SqlInsertCommandAgm = New System.Data.SqlClient.SqlCommand
        Me.SqlUpdateCommandAgm = New System.Data.SqlClient.SqlCommand
        Me.SqlDeleteCommandAgm = New System.Data.SqlClient.SqlCommand
        '
        'SqlDataAdapterAgm
        '
        Me.SqlDataAdapterAgm.DeleteCommand = Me.SqlDeleteCommandAgm
        Me.SqlDataAdapterAgm.InsertCommand = Me.SqlInsertCommandAgm
        Me.SqlDataAdapterAgm.SelectCommand = Me.SqlSelectCommandAgm
        Me.SqlDataAdapterAgm.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "procAudiogramSelect", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("title", "title"), New System.Data.Common.DataColumnMapping("date_created", "date_created")})})
        Me.SqlDataAdapterAgm.UpdateCommand = Me.SqlUpdateCommandAgm
        '
        'SqlSelectCommandAgm
        '
        Me.SqlSelectCommandAgm.CommandText = "[procAudiogramSelect]"
        Me.SqlSelectCommandAgm.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommandAgm.Connection = SqlConnection1
        Me.SqlSelectCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommandAgm
        '
        Me.SqlInsertCommandAgm.CommandText = "[procAudiogramInsert]"
        Me.SqlInsertCommandAgm.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommandAgm.Connection = SqlConnection1
        Me.SqlInsertCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@title", System.Data.SqlDbType.VarChar, 64, "title"))
        Me.SqlInsertCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        '
        'SqlUpdateCommandAgm
        '
        Me.SqlUpdateCommandAgm.CommandText = "[procAudiogramModify]"
        Me.SqlUpdateCommandAgm.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommandAgm.Connection = SqlConnection1
        Me.SqlUpdateCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@title", System.Data.SqlDbType.VarChar, 64, "title"))
        Me.SqlUpdateCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        '
        'SqlDeleteCommandAgm
        '
        Me.SqlDeleteCommandAgm.CommandText = "[procAudiogramDelete]"
        Me.SqlDeleteCommandAgm.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommandAgm.Connection = SqlConnection1
        Me.SqlDeleteCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommandAgm.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))

		'Add daEvent to list of adapters.
		m_Adapters.Add("procEventListForBabyTest", daEvent)

		'Add daTest to list of adapters.
		m_Adapters.Add("procTestListForBaby", daTest)

		'Add daFreq to list of adapters.
		m_Adapters.Add("procFrequencyMeasurementListForBaby", daFreq)

		'Add SqlDataAdapterAgm to list of adapters.
		m_Adapters.Add("procAudiogramSelect", SqlDataAdapterAgm)

	End Sub

End Class
End Namespace
