Imports System.Data.SqlClient
Namespace DataAccess
Partial Public Class DacHT4Merge
    Inherits DataAccessor

    ''' <summary>
    ''' Builds one adapter per merge table on the HT4Merge connection, each bound to that table's
    ''' select, create, update and delete procedures, and registers it under the table name. The
    ''' selects filter on the batch, the merge status and the keys the merger passes; rows go back
    ''' with their batch and change time. The cascade and dependency commands are built here too.
    ''' </summary>
    Public Sub New(ByVal cnn As String)
        MyBase.New()
        Me.daMergeCandidate = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdCandSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdCandInsert = New System.Data.SqlClient.SqlCommand()
        Me.cmdCandUpdate = New System.Data.SqlClient.SqlCommand()
        Me.cmdCandDelete = New System.Data.SqlClient.SqlCommand()
        Me.daAddress = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.daAlias = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2 = New System.Data.SqlClient.SqlCommand()
        Me.daAmplification = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand3 = New System.Data.SqlClient.SqlCommand()
        Me.daAudiograms = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand5 = New System.Data.SqlClient.SqlCommand()
        Me.daBaby = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand6 = New System.Data.SqlClient.SqlCommand()
        Me.daContactRole = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand7 = New System.Data.SqlClient.SqlCommand()
        Me.daEmail = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand8 = New System.Data.SqlClient.SqlCommand()
        Me.daEvent = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand13 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand9 = New System.Data.SqlClient.SqlCommand()
        Me.daFacility = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand10 = New System.Data.SqlClient.SqlCommand()
        Me.daFreqMeas = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand11 = New System.Data.SqlClient.SqlCommand()
        Me.daHearingDisp = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand12 = New System.Data.SqlClient.SqlCommand()
        Me.daInsurance = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand13 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand13 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand13 = New System.Data.SqlClient.SqlCommand()
        Me.daLetterCopy = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand18 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand14 = New System.Data.SqlClient.SqlCommand()
        Me.daParty = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand19 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand15 = New System.Data.SqlClient.SqlCommand()
        Me.daMedID = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand20 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand16 = New System.Data.SqlClient.SqlCommand()
        Me.daEthnicity = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand17 = New System.Data.SqlClient.SqlCommand()
        Me.daPersonRace = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand22 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand18 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand18 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand18 = New System.Data.SqlClient.SqlCommand()
        Me.daReadsLang = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand23 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand19 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand19 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand19 = New System.Data.SqlClient.SqlCommand()
        Me.daPerson = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand24 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand20 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand20 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand20 = New System.Data.SqlClient.SqlCommand()
        Me.daPhone = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand21 = New System.Data.SqlClient.SqlCommand()
        Me.daProperty = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand22 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand22 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand22 = New System.Data.SqlClient.SqlCommand()
        Me.daRecAction = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand27 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand23 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand23 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand23 = New System.Data.SqlClient.SqlCommand()
        Me.daRiskResult = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand28 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand24 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand24 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand24 = New System.Data.SqlClient.SqlCommand()
        Me.daRisks = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand29 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand25 = New System.Data.SqlClient.SqlCommand()
        Me.dastateHistory = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand30 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand26 = New System.Data.SqlClient.SqlCommand()
        Me.daTests = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand31 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand27 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand27 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand27 = New System.Data.SqlClient.SqlCommand()
        Me.daTransfer = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand32 = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand28 = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand28 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand28 = New System.Data.SqlClient.SqlCommand()
        Me.daContactType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand1ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand1ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand1ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand1ct = New System.Data.SqlClient.SqlCommand()
        Me.daInsuranceType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand2ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand2ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand2ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand2ct = New System.Data.SqlClient.SqlCommand()
        Me.daNurseryType = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand3ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand3ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand3ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand3ct = New System.Data.SqlClient.SqlCommand()
        Me.daObjPropName = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand4ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand4ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand4ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand4ct = New System.Data.SqlClient.SqlCommand()
        Me.daRaces = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand5ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand5ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand5ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand5ct = New System.Data.SqlClient.SqlCommand()
        Me.daLanguage = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectCommand6ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertCommand6ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateCommand6ct = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteCommand6ct = New System.Data.SqlClient.SqlCommand()
        Me.daSystemPerson = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlSelectSysPerson = New System.Data.SqlClient.SqlCommand()
        Me.SqlInsertSysPerson = New System.Data.SqlClient.SqlCommand()
        Me.SqlUpdateSysPerson = New System.Data.SqlClient.SqlCommand()
        Me.SqlDeleteSysPerson = New System.Data.SqlClient.SqlCommand()
        Me.daTSHR = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdSelectTSHR = New System.Data.SqlClient.SqlCommand()
        Me.cmdCreateTSHR = New System.Data.SqlClient.SqlCommand()
        Me.cmdUpdateTSHR = New System.Data.SqlClient.SqlCommand()
        Me.cmdDeleteTSHR = New System.Data.SqlClient.SqlCommand()
        Me.daMCR = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdMCRSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdMCRInsert = New System.Data.SqlClient.SqlCommand()
        Me.cmdMCRModify = New System.Data.SqlClient.SqlCommand()
        Me.cmdMCRDelete = New System.Data.SqlClient.SqlCommand()
        Me.daChangeLog = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdCLSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdCLInsert = New System.Data.SqlClient.SqlCommand()
        Me.cmdCLUpdate = New System.Data.SqlClient.SqlCommand()
        Me.cmdCLDelete = New System.Data.SqlClient.SqlCommand()
        Me.daPK2F = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdPK2FSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdPK2FDelete = New System.Data.SqlClient.SqlCommand()
        Me.daEnroll = New System.Data.SqlClient.SqlDataAdapter()
        Me.cmdEnrSelect = New System.Data.SqlClient.SqlCommand()
        Me.cmdEnrInsert = New System.Data.SqlClient.SqlCommand()
        Me.cmdEnrMod = New System.Data.SqlClient.SqlCommand()
        Me.cmdGetNextGuid = New System.Data.SqlClient.SqlCommand()
        Me.cmdMSCascade = New System.Data.SqlClient.SqlCommand()
        Me.cmdCheckMergeDependency = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'daMergeCandidate
        '
        Me.daMergeCandidate.DeleteCommand = Me.cmdCandDelete
        Me.daMergeCandidate.InsertCommand = Me.cmdCandInsert
        Me.daMergeCandidate.SelectCommand = Me.cmdCandSelect
        Me.daMergeCandidate.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Match_Candidate", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("Object_ID", "Object_ID"), New System.Data.Common.DataColumnMapping("view_id", "view_id"), New System.Data.Common.DataColumnMapping("Candidate_ID1", "Candidate_ID1"), New System.Data.Common.DataColumnMapping("Candidate_ID2", "Candidate_ID2"), New System.Data.Common.DataColumnMapping("Candidate_ID3", "Candidate_ID3"), New System.Data.Common.DataColumnMapping("confidence", "confidence"), New System.Data.Common.DataColumnMapping("batch_id", "batch_id"), New System.Data.Common.DataColumnMapping("human_clue", "human_clue")})})
        Me.daMergeCandidate.UpdateCommand = Me.cmdCandUpdate
        '
        'cmdCandSelect
        '
        Me.cmdCandSelect.CommandText = "[procMatchCandidateSelect]"
        Me.cmdCandSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCandSelect.Connection = Me.SqlConnection1
        Me.cmdCandSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCandSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdCandSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdCandInsert
        '
        Me.cmdCandInsert.CommandText = "[procMatchCandidateCreate]"
        Me.cmdCandInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCandInsert.Connection = Me.SqlConnection1
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Object_ID", System.Data.SqlDbType.UniqueIdentifier, 16, "Object_ID"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_id", System.Data.SqlDbType.Int, 4, "view_id"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID1", System.Data.SqlDbType.VarChar, 50, "Candidate_ID1"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID2", System.Data.SqlDbType.VarChar, 50, "Candidate_ID2"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID3", System.Data.SqlDbType.VarChar, 50, "Candidate_ID3"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence", System.Data.SqlDbType.Real, 4, "confidence"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16, "batch_id"))
        Me.cmdCandInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@human_clue", System.Data.SqlDbType.VarChar, 50, "human_clue"))
        '
        'cmdCandUpdate
        '
        Me.cmdCandUpdate.CommandText = "[procMatchCandidateUpdate]"
        Me.cmdCandUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCandUpdate.Connection = Me.SqlConnection1
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Object_ID", System.Data.SqlDbType.UniqueIdentifier, 16, "Object_ID"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_id", System.Data.SqlDbType.Int, 4, "view_id"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID1", System.Data.SqlDbType.VarChar, 50, "Candidate_ID1"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID2", System.Data.SqlDbType.VarChar, 50, "Candidate_ID2"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Candidate_ID3", System.Data.SqlDbType.VarChar, 50, "Candidate_ID3"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence", System.Data.SqlDbType.Real, 4, "confidence"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16, "batch_id"))
        Me.cmdCandUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@human_clue", System.Data.SqlDbType.VarChar, 50, "human_clue"))
        '
        'cmdCandDelete
        '
        Me.cmdCandDelete.CommandText = "[procMatchCandidateDelete]"
        Me.cmdCandDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCandDelete.Connection = Me.SqlConnection1
        Me.cmdCandDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCandDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daAddress
        '
        Me.daAddress.DeleteCommand = Me.SqlDeleteCommand1
        Me.daAddress.InsertCommand = Me.SqlInsertCommand1
        Me.daAddress.SelectCommand = Me.SqlSelectCommand5
        Me.daAddress.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Address", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("purpose", "purpose"), New System.Data.Common.DataColumnMapping("source", "source"), New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level"), New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy"), New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo"), New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr"), New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy"), New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo"), New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr"), New System.Data.Common.DataColumnMapping("address_type", "address_type"), New System.Data.Common.DataColumnMapping("address_use", "address_use"), New System.Data.Common.DataColumnMapping("line_1", "line_1"), New System.Data.Common.DataColumnMapping("line_2", "line_2"), New System.Data.Common.DataColumnMapping("line_3", "line_3"), New System.Data.Common.DataColumnMapping("city_state_zip_equiv", "city_state_zip_equiv"), New System.Data.Common.DataColumnMapping("city", "city"), New System.Data.Common.DataColumnMapping("county", "county"), New System.Data.Common.DataColumnMapping("state", "state"), New System.Data.Common.DataColumnMapping("zip", "zip"), New System.Data.Common.DataColumnMapping("country", "country"), New System.Data.Common.DataColumnMapping("PO_Box", "PO_Box"), New System.Data.Common.DataColumnMapping("zip4", "zip4"), New System.Data.Common.DataColumnMapping("carrier_route_code", "carrier_route_code"), New System.Data.Common.DataColumnMapping("postal_country_code", "postal_country_code"), New System.Data.Common.DataColumnMapping("postal_state_code", "postal_state_code"), New System.Data.Common.DataColumnMapping("delivery_point", "delivery_point"), New System.Data.Common.DataColumnMapping("longitude", "longitude"), New System.Data.Common.DataColumnMapping("latitude", "latitude"), New System.Data.Common.DataColumnMapping("CASS_certified", "CASS_certified"), New System.Data.Common.DataColumnMapping("CASS_certified_on", "CASS_certified_on"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daAddress.UpdateCommand = Me.SqlUpdateCommand1
        '
        'SqlSelectCommand5
        '
        Me.SqlSelectCommand5.CommandText = "[procAddressSelect]"
        Me.SqlSelectCommand5.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand5.Connection = Me.SqlConnection1
        Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1
        '
        Me.SqlInsertCommand1.CommandText = "[procAddressCreate]"
        Me.SqlInsertCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address_type", System.Data.SqlDbType.VarChar, 50, "address_type"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address_use", System.Data.SqlDbType.VarChar, 50, "address_use"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_1", System.Data.SqlDbType.VarChar, 50, "line_1"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_2", System.Data.SqlDbType.VarChar, 50, "line_2"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_3", System.Data.SqlDbType.VarChar, 50, "line_3"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city_state_zip_equiv", System.Data.SqlDbType.VarChar, 50, "city_state_zip_equiv"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.VarChar, 50, "city"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@county", System.Data.SqlDbType.VarChar, 50, "county"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.VarChar, 50, "state"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.VarChar, 50, "zip"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.VarChar, 50, "country"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PO_Box", System.Data.SqlDbType.VarChar, 50, "PO_Box"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip4", System.Data.SqlDbType.VarChar, 50, "zip4"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@carrier_route_code", System.Data.SqlDbType.VarChar, 50, "carrier_route_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@postal_country_code", System.Data.SqlDbType.VarChar, 50, "postal_country_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@postal_state_code", System.Data.SqlDbType.VarChar, 50, "postal_state_code"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@delivery_point", System.Data.SqlDbType.VarChar, 50, "delivery_point"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@longitude", System.Data.SqlDbType.Float, 8, "longitude"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@latitude", System.Data.SqlDbType.Float, 8, "latitude"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CASS_certified", System.Data.SqlDbType.VarChar, 50, "CASS_certified"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CASS_certified_on", System.Data.SqlDbType.DateTime, 8, "CASS_certified_on"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand1
        '
        Me.SqlUpdateCommand1.CommandText = "[procAddressUpdate]"
        Me.SqlUpdateCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address_type", System.Data.SqlDbType.VarChar, 50, "address_type"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@address_use", System.Data.SqlDbType.VarChar, 50, "address_use"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_1", System.Data.SqlDbType.VarChar, 50, "line_1"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_2", System.Data.SqlDbType.VarChar, 50, "line_2"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@line_3", System.Data.SqlDbType.VarChar, 50, "line_3"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city_state_zip_equiv", System.Data.SqlDbType.VarChar, 50, "city_state_zip_equiv"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@city", System.Data.SqlDbType.VarChar, 50, "city"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@county", System.Data.SqlDbType.VarChar, 50, "county"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@state", System.Data.SqlDbType.VarChar, 50, "state"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip", System.Data.SqlDbType.VarChar, 50, "zip"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@country", System.Data.SqlDbType.VarChar, 50, "country"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PO_Box", System.Data.SqlDbType.VarChar, 50, "PO_Box"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@zip4", System.Data.SqlDbType.VarChar, 50, "zip4"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@carrier_route_code", System.Data.SqlDbType.VarChar, 50, "carrier_route_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@postal_country_code", System.Data.SqlDbType.VarChar, 50, "postal_country_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@postal_state_code", System.Data.SqlDbType.VarChar, 50, "postal_state_code"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@delivery_point", System.Data.SqlDbType.VarChar, 50, "delivery_point"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@longitude", System.Data.SqlDbType.Float, 8, "longitude"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@latitude", System.Data.SqlDbType.Float, 8, "latitude"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CASS_certified", System.Data.SqlDbType.VarChar, 50, "CASS_certified"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CASS_certified_on", System.Data.SqlDbType.DateTime, 8, "CASS_certified_on"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand1
        '
        Me.SqlDeleteCommand1.CommandText = "[procAddressDelete]"
        Me.SqlDeleteCommand1.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daAlias
        '
        Me.daAlias.DeleteCommand = Me.SqlDeleteCommand2
        Me.daAlias.InsertCommand = Me.SqlInsertCommand2
        Me.daAlias.SelectCommand = Me.SqlSelectCommand6
        Me.daAlias.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Alias", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daAlias.UpdateCommand = Me.SqlUpdateCommand2
        '
        'SqlSelectCommand6
        '
        Me.SqlSelectCommand6.CommandText = "[procAliasSelect]"
        Me.SqlSelectCommand6.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand6.Connection = Me.SqlConnection1
        Me.SqlSelectCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand2
        '
        Me.SqlInsertCommand2.CommandText = "[procAliasCreate]"
        Me.SqlInsertCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand2.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand2
        '
        Me.SqlUpdateCommand2.CommandText = "[procAliasUpdate]"
        Me.SqlUpdateCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand2.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand2
        '
        Me.SqlDeleteCommand2.CommandText = "[procAliasDelete]"
        Me.SqlDeleteCommand2.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand2.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand2.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daAmplification
        '
        Me.daAmplification.DeleteCommand = Me.SqlDeleteCommand3
        Me.daAmplification.InsertCommand = Me.SqlInsertCommand3
        Me.daAmplification.SelectCommand = Me.SqlSelectCommand7
        Me.daAmplification.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Amplification", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("style", "style"), New System.Data.Common.DataColumnMapping("date_fitted", "date_fitted"), New System.Data.Common.DataColumnMapping("discontinued_date", "discontinued_date"), New System.Data.Common.DataColumnMapping("manufacturer", "manufacturer"), New System.Data.Common.DataColumnMapping("model_number", "model_number"), New System.Data.Common.DataColumnMapping("serial_number", "serial_number"), New System.Data.Common.DataColumnMapping("warranty_date", "warranty_date"), New System.Data.Common.DataColumnMapping("date_of_purchase", "date_of_purchase"), New System.Data.Common.DataColumnMapping("fitter_id", "fitter_id"), New System.Data.Common.DataColumnMapping("processing_type", "processing_type"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daAmplification.UpdateCommand = Me.SqlUpdateCommand3
        '
        'SqlSelectCommand7
        '
        Me.SqlSelectCommand7.CommandText = "[procAmplificationSelect]"
        Me.SqlSelectCommand7.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand7.Connection = Me.SqlConnection1
        Me.SqlSelectCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand3
        '
        Me.SqlInsertCommand3.CommandText = "[procAmplificationCreate]"
        Me.SqlInsertCommand3.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand3.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 50, "type"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@style", System.Data.SqlDbType.VarChar, 50, "style"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_fitted", System.Data.SqlDbType.DateTime, 8, "date_fitted"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@discontinued_date", System.Data.SqlDbType.DateTime, 8, "discontinued_date"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manufacturer", System.Data.SqlDbType.VarChar, 50, "manufacturer"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@model_number", System.Data.SqlDbType.VarChar, 50, "model_number"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@serial_number", System.Data.SqlDbType.VarChar, 50, "serial_number"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warranty_date", System.Data.SqlDbType.DateTime, 8, "warranty_date"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_of_purchase", System.Data.SqlDbType.DateTime, 8, "date_of_purchase"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fitter_id", System.Data.SqlDbType.VarChar, 50, "fitter_id"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@processing_type", System.Data.SqlDbType.VarChar, 50, "processing_type"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand3
        '
        Me.SqlUpdateCommand3.CommandText = "[procAmplificationUpdate]"
        Me.SqlUpdateCommand3.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand3.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 50, "type"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@style", System.Data.SqlDbType.VarChar, 50, "style"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_fitted", System.Data.SqlDbType.DateTime, 8, "date_fitted"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@discontinued_date", System.Data.SqlDbType.DateTime, 8, "discontinued_date"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@manufacturer", System.Data.SqlDbType.VarChar, 50, "manufacturer"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@model_number", System.Data.SqlDbType.VarChar, 50, "model_number"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@serial_number", System.Data.SqlDbType.VarChar, 50, "serial_number"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@warranty_date", System.Data.SqlDbType.DateTime, 8, "warranty_date"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_of_purchase", System.Data.SqlDbType.DateTime, 8, "date_of_purchase"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@fitter_id", System.Data.SqlDbType.VarChar, 50, "fitter_id"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@processing_type", System.Data.SqlDbType.VarChar, 50, "processing_type"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand3
        '
        Me.SqlDeleteCommand3.CommandText = "[procAmplificationDelete]"
        Me.SqlDeleteCommand3.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand3.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand3.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daAudiograms
        '
        Me.daAudiograms.DeleteCommand = Me.SqlDeleteCommand5
        Me.daAudiograms.InsertCommand = Me.SqlInsertCommand5
        Me.daAudiograms.SelectCommand = Me.SqlSelectCommand9
        Me.daAudiograms.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Audiogram", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("title", "title"), New System.Data.Common.DataColumnMapping("date_created", "date_created"), New System.Data.Common.DataColumnMapping("Event_id", "Event_id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("medical_person_id", "medical_person_id"), New System.Data.Common.DataColumnMapping("event_status_code", "event_status_code"), New System.Data.Common.DataColumnMapping("stage_code", "stage_code"), New System.Data.Common.DataColumnMapping("nursery_level_code", "nursery_level_code"), New System.Data.Common.DataColumnMapping("event_date", "event_date"), New System.Data.Common.DataColumnMapping("event_type", "event_type"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daAudiograms.UpdateCommand = Me.SqlUpdateCommand5
        '
        'SqlSelectCommand9
        '
        Me.SqlSelectCommand9.CommandText = "[procAudiogramSelect]"
        Me.SqlSelectCommand9.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand9.Connection = Me.SqlConnection1
        Me.SqlSelectCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand5
        '
        Me.SqlInsertCommand5.CommandText = "[procAudiogramCreate]"
        Me.SqlInsertCommand5.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand5.Connection = Me.SqlConnection1
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, "ID"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@title", System.Data.SqlDbType.VarChar, 50, "title"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Event_id"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.VarChar, 50, "event_status_code"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.VarChar, 50, "stage_code"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 50, "event_type"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand5
        '
        Me.SqlUpdateCommand5.CommandText = "[procAudiogramUpdate]"
        Me.SqlUpdateCommand5.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand5.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, "ID"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@title", System.Data.SqlDbType.VarChar, 50, "title"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "Event_id"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.VarChar, 50, "event_status_code"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.VarChar, 50, "stage_code"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 50, "event_type"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand5
        '
        Me.SqlDeleteCommand5.CommandText = "[procAudiogramDelete]"
        Me.SqlDeleteCommand5.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand5.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand5.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daBaby
        '
        Me.daBaby.DeleteCommand = Me.SqlDeleteCommand6
        Me.daBaby.InsertCommand = Me.SqlInsertCommand6
        Me.daBaby.SelectCommand = Me.SqlSelectCommand10
        Me.daBaby.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Baby", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("nursery_level_code", "nursery_level_code"), New System.Data.Common.DataColumnMapping("total_days_in_any_nicu", "total_days_in_any_nicu"), New System.Data.Common.DataColumnMapping("current_location", "current_location"), New System.Data.Common.DataColumnMapping("parent_screening_consent", "parent_screening_consent"), New System.Data.Common.DataColumnMapping("parent_data_sharing_consent", "parent_data_sharing_consent"), New System.Data.Common.DataColumnMapping("consent_given_verbally", "consent_given_verbally"), New System.Data.Common.DataColumnMapping("last_coalesce_date", "last_coalesce_date"), New System.Data.Common.DataColumnMapping("baby_state", "baby_state"), New System.Data.Common.DataColumnMapping("responsible_facility", "responsible_facility"), New System.Data.Common.DataColumnMapping("data_entry_complete", "data_entry_complete"), New System.Data.Common.DataColumnMapping("protocol_used", "protocol_used"), New System.Data.Common.DataColumnMapping("person_type", "person_type"), New System.Data.Common.DataColumnMapping("deceased_date_dy", "deceased_date_dy"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("deceased", "deceased"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("national_id", "national_id"), New System.Data.Common.DataColumnMapping("birthdate_dy", "birthdate_dy"), New System.Data.Common.DataColumnMapping("birthdate_mo", "birthdate_mo"), New System.Data.Common.DataColumnMapping("birthdate_yr", "birthdate_yr"), New System.Data.Common.DataColumnMapping("suffix", "suffix"), New System.Data.Common.DataColumnMapping("honorific", "honorific"), New System.Data.Common.DataColumnMapping("preferred_name", "preferred_name"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("job_title", "job_title"), New System.Data.Common.DataColumnMapping("preferred_language_code", "preferred_language_code"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("mom_admission", "mom_admission"), New System.Data.Common.DataColumnMapping("gestation_period", "gestation_period"), New System.Data.Common.DataColumnMapping("brn", "brn"), New System.Data.Common.DataColumnMapping("birth_datetime", "birth_datetime"), New System.Data.Common.DataColumnMapping("weight", "weight"), New System.Data.Common.DataColumnMapping("multiple", "multiple"), New System.Data.Common.DataColumnMapping("birth_order", "birth_order"), New System.Data.Common.DataColumnMapping("duration_of_labor", "duration_of_labor"), New System.Data.Common.DataColumnMapping("delivery_type", "delivery_type"), New System.Data.Common.DataColumnMapping("baby_discharge", "baby_discharge"), New System.Data.Common.DataColumnMapping("mom_discharge", "mom_discharge"), New System.Data.Common.DataColumnMapping("birthing_facility_id", "birthing_facility_id"), New System.Data.Common.DataColumnMapping("birth_datetime_option", "birth_datetime_option"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber"), New System.Data.Common.DataColumnMapping("baby_ehdi_stage", "baby_ehdi_stage"), New System.Data.Common.DataColumnMapping("tracking_status", "tracking_status"), New System.Data.Common.DataColumnMapping("ht35_UniqueID", "ht35_UniqueID"), New System.Data.Common.DataColumnMapping("source_facility", "source_facility")})})
        Me.daBaby.UpdateCommand = Me.SqlUpdateCommand6
        '
        'SqlSelectCommand10
        '
        Me.SqlSelectCommand10.CommandText = "[procBabySelect]"
        Me.SqlSelectCommand10.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand10.Connection = Me.SqlConnection1
        Me.SqlSelectCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand6
        '
        Me.SqlInsertCommand6.CommandText = "[procBabyCreate]"
        Me.SqlInsertCommand6.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand6.Connection = Me.SqlConnection1
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_days_in_any_nicu", System.Data.SqlDbType.TinyInt, 1, "total_days_in_any_nicu"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@current_location", System.Data.SqlDbType.VarChar, 50, "current_location"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_screening_consent", System.Data.SqlDbType.VarChar, 50, "parent_screening_consent"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_data_sharing_consent", System.Data.SqlDbType.VarChar, 50, "parent_data_sharing_consent"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@consent_given_verbally", System.Data.SqlDbType.VarChar, 50, "consent_given_verbally"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_coalesce_date", System.Data.SqlDbType.DateTime, 8, "last_coalesce_date"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_state", System.Data.SqlDbType.VarChar, 50, "baby_state"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@responsible_facility", System.Data.SqlDbType.VarChar, 50, "responsible_facility"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@data_entry_complete", System.Data.SqlDbType.VarChar, 50, "data_entry_complete"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_used", System.Data.SqlDbType.VarChar, 50, "protocol_used"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, "deceased_date_dy"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 50, "deceased"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mom_admission", System.Data.SqlDbType.DateTime, 8, "mom_admission"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gestation_period", System.Data.SqlDbType.TinyInt, 1, "gestation_period"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@brn", System.Data.SqlDbType.VarChar, 50, "brn"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime", System.Data.SqlDbType.DateTime, 8, "birth_datetime"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@weight", System.Data.SqlDbType.SmallInt, 2, "weight"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@multiple", System.Data.SqlDbType.VarChar, 50, "multiple"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_order", System.Data.SqlDbType.TinyInt, 1, "birth_order"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@duration_of_labor", System.Data.SqlDbType.TinyInt, 1, "duration_of_labor"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@delivery_type", System.Data.SqlDbType.VarChar, 50, "delivery_type"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_discharge", System.Data.SqlDbType.DateTime, 8, "baby_discharge"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mom_discharge", System.Data.SqlDbType.DateTime, 8, "mom_discharge"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthing_facility_id", System.Data.SqlDbType.VarChar, 50, "birthing_facility_id"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime_option", System.Data.SqlDbType.TinyInt, 1, "birth_datetime_option"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_ehdi_stage", System.Data.SqlDbType.VarChar, 50, "baby_ehdi_stage"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tracking_status", System.Data.SqlDbType.VarChar, 50, "tracking_status"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_UniqueID", System.Data.SqlDbType.VarChar, 50, "ht35_UniqueID"))
        Me.SqlInsertCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_facility", System.Data.SqlDbType.VarChar, 50, "source_facility"))
        '
        'SqlUpdateCommand6
        '
        Me.SqlUpdateCommand6.CommandText = "[procBabyUpdate]"
        Me.SqlUpdateCommand6.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand6.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@total_days_in_any_nicu", System.Data.SqlDbType.TinyInt, 1, "total_days_in_any_nicu"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@current_location", System.Data.SqlDbType.VarChar, 50, "current_location"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_screening_consent", System.Data.SqlDbType.VarChar, 50, "parent_screening_consent"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@parent_data_sharing_consent", System.Data.SqlDbType.VarChar, 50, "parent_data_sharing_consent"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@consent_given_verbally", System.Data.SqlDbType.VarChar, 50, "consent_given_verbally"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_coalesce_date", System.Data.SqlDbType.DateTime, 8, "last_coalesce_date"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_state", System.Data.SqlDbType.VarChar, 50, "baby_state"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@responsible_facility", System.Data.SqlDbType.VarChar, 50, "responsible_facility"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@data_entry_complete", System.Data.SqlDbType.VarChar, 50, "data_entry_complete"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@protocol_used", System.Data.SqlDbType.VarChar, 50, "protocol_used"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, "deceased_date_dy"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 50, "deceased"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mom_admission", System.Data.SqlDbType.DateTime, 8, "mom_admission"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gestation_period", System.Data.SqlDbType.TinyInt, 1, "gestation_period"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@brn", System.Data.SqlDbType.VarChar, 50, "brn"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime", System.Data.SqlDbType.DateTime, 8, "birth_datetime"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@weight", System.Data.SqlDbType.SmallInt, 2, "weight"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@multiple", System.Data.SqlDbType.VarChar, 50, "multiple"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_order", System.Data.SqlDbType.TinyInt, 1, "birth_order"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@duration_of_labor", System.Data.SqlDbType.TinyInt, 1, "duration_of_labor"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@delivery_type", System.Data.SqlDbType.VarChar, 50, "delivery_type"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_discharge", System.Data.SqlDbType.DateTime, 8, "baby_discharge"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@mom_discharge", System.Data.SqlDbType.DateTime, 8, "mom_discharge"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthing_facility_id", System.Data.SqlDbType.VarChar, 50, "birthing_facility_id"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_datetime_option", System.Data.SqlDbType.TinyInt, 1, "birth_datetime_option"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_ehdi_stage", System.Data.SqlDbType.VarChar, 50, "baby_ehdi_stage"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tracking_status", System.Data.SqlDbType.VarChar, 50, "tracking_status"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_UniqueID", System.Data.SqlDbType.VarChar, 50, "ht35_UniqueID"))
        Me.SqlUpdateCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_facility", System.Data.SqlDbType.VarChar, 50, "source_facility"))
        '
        'SqlDeleteCommand6
        '
        Me.SqlDeleteCommand6.CommandText = "[procBabyDelete]"
        Me.SqlDeleteCommand6.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand6.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand6.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daContactRole
        '
        Me.daContactRole.DeleteCommand = Me.SqlDeleteCommand7
        Me.daContactRole.InsertCommand = Me.SqlInsertCommand7
        Me.daContactRole.SelectCommand = Me.SqlSelectCommand11
        Me.daContactRole.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contact_Role", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("contact_id", "contact_id"), New System.Data.Common.DataColumnMapping("for_party_id", "for_party_id"), New System.Data.Common.DataColumnMapping("contact_role_type", "contact_role_type"), New System.Data.Common.DataColumnMapping("role_start", "role_start"), New System.Data.Common.DataColumnMapping("role_end", "role_end"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daContactRole.UpdateCommand = Me.SqlUpdateCommand7
        '
        'SqlSelectCommand11
        '
        Me.SqlSelectCommand11.CommandText = "[procContactRoleSelect]"
        Me.SqlSelectCommand11.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand11.Connection = Me.SqlConnection1
        Me.SqlSelectCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand7
        '
        Me.SqlInsertCommand7.CommandText = "[procContactRoleCreate]"
        Me.SqlInsertCommand7.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand7.Connection = Me.SqlConnection1
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.VarChar, 50, "contact_id"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.VarChar, 50, "contact_role_type"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand7
        '
        Me.SqlUpdateCommand7.CommandText = "[procContactRoleUpdate]"
        Me.SqlUpdateCommand7.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand7.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.VarChar, 50, "contact_id"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.VarChar, 50, "contact_role_type"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand7
        '
        Me.SqlDeleteCommand7.CommandText = "[procContactRoleDelete]"
        Me.SqlDeleteCommand7.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand7.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "contact_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "for_party_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand7.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "contact_role_type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEmail
        '
        Me.daEmail.DeleteCommand = Me.SqlDeleteCommand8
        Me.daEmail.InsertCommand = Me.SqlInsertCommand8
        Me.daEmail.SelectCommand = Me.SqlSelectCommand12
        Me.daEmail.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "E_mail", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("purpose", "purpose"), New System.Data.Common.DataColumnMapping("source", "source"), New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level"), New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy"), New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo"), New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr"), New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy"), New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo"), New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr"), New System.Data.Common.DataColumnMapping("email_address", "email_address"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daEmail.UpdateCommand = Me.SqlUpdateCommand8
        '
        'SqlSelectCommand12
        '
        Me.SqlSelectCommand12.CommandText = "[procEmailSelect]"
        Me.SqlSelectCommand12.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand12.Connection = Me.SqlConnection1
        Me.SqlSelectCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand8
        '
        Me.SqlInsertCommand8.CommandText = "[procEmailCreate]"
        Me.SqlInsertCommand8.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand8.Connection = Me.SqlConnection1
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email_address", System.Data.SqlDbType.VarChar, 50, "email_address"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand8
        '
        Me.SqlUpdateCommand8.CommandText = "[procEmailUpdate]"
        Me.SqlUpdateCommand8.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand8.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@email_address", System.Data.SqlDbType.VarChar, 50, "email_address"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand8
        '
        Me.SqlDeleteCommand8.CommandText = "[procEmailDelete]"
        Me.SqlDeleteCommand8.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand8.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand8.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEvent
        '
        Me.daEvent.DeleteCommand = Me.SqlDeleteCommand9
        Me.daEvent.InsertCommand = Me.SqlInsertCommand9
        Me.daEvent.SelectCommand = Me.SqlSelectCommand13
        Me.daEvent.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Event", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("medical_person_id", "medical_person_id"), New System.Data.Common.DataColumnMapping("event_status_code", "event_status_code"), New System.Data.Common.DataColumnMapping("stage_code", "stage_code"), New System.Data.Common.DataColumnMapping("nursery_level_code", "nursery_level_code"), New System.Data.Common.DataColumnMapping("event_date", "event_date"), New System.Data.Common.DataColumnMapping("event_type", "event_type"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daEvent.UpdateCommand = Me.SqlUpdateCommand9
        '
        'SqlSelectCommand13
        '
        Me.SqlSelectCommand13.CommandText = "[procEventSelect]"
        Me.SqlSelectCommand13.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand13.Connection = Me.SqlConnection1
        Me.SqlSelectCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand9
        '
        Me.SqlInsertCommand9.CommandText = "[procEventCreate]"
        Me.SqlInsertCommand9.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand9.Connection = Me.SqlConnection1
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.VarChar, 50, "event_status_code"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.VarChar, 50, "stage_code"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 50, "event_type"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand9
        '
        Me.SqlUpdateCommand9.CommandText = "[procEventUpdate]"
        Me.SqlUpdateCommand9.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand9.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_status_code", System.Data.SqlDbType.VarChar, 50, "event_status_code"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@stage_code", System.Data.SqlDbType.VarChar, 50, "stage_code"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@nursery_level_code", System.Data.SqlDbType.VarChar, 50, "nursery_level_code"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_date", System.Data.SqlDbType.DateTime, 8, "event_date"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_type", System.Data.SqlDbType.VarChar, 50, "event_type"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand9
        '
        Me.SqlDeleteCommand9.CommandText = "[procEventDelete]"
        Me.SqlDeleteCommand9.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand9.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand9.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFacility
        '
        Me.daFacility.DeleteCommand = Me.SqlDeleteCommand10
        Me.daFacility.InsertCommand = Me.SqlInsertCommand10
        Me.daFacility.SelectCommand = Me.SqlSelectCommand14
        Me.daFacility.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Facility", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("is_person", "is_person"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("facility_type", "facility_type"), New System.Data.Common.DataColumnMapping("facility_code", "facility_code")})})
        Me.daFacility.UpdateCommand = Me.SqlUpdateCommand10
        '
        'SqlSelectCommand14
        '
        Me.SqlSelectCommand14.CommandText = "[procFacilitySelect]"
        Me.SqlSelectCommand14.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand14.Connection = Me.SqlConnection1
        Me.SqlSelectCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand10
        '
        Me.SqlInsertCommand10.CommandText = "[procFacilityCreate]"
        Me.SqlInsertCommand10.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand10.Connection = Me.SqlConnection1
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 50, "is_person"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_type", System.Data.SqlDbType.VarChar, 50, "facility_type"))
        Me.SqlInsertCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_code", System.Data.SqlDbType.VarChar, 50, "facility_code"))
        '
        'SqlUpdateCommand10
        '
        Me.SqlUpdateCommand10.CommandText = "[procFacilityUpdate]"
        Me.SqlUpdateCommand10.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand10.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 50, "is_person"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_type", System.Data.SqlDbType.VarChar, 50, "facility_type"))
        Me.SqlUpdateCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_code", System.Data.SqlDbType.VarChar, 50, "facility_code"))
        '
        'SqlDeleteCommand10
        '
        Me.SqlDeleteCommand10.CommandText = "[procFacilityDelete]"
        Me.SqlDeleteCommand10.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand10.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand10.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daFreqMeas
        '
        Me.daFreqMeas.DeleteCommand = Me.SqlDeleteCommand11
        Me.daFreqMeas.InsertCommand = Me.SqlInsertCommand11
        Me.daFreqMeas.SelectCommand = Me.SqlSelectCommand15
        Me.daFreqMeas.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Frequency_Measurement", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("test_id", "test_id"), New System.Data.Common.DataColumnMapping("frequency", "frequency"), New System.Data.Common.DataColumnMapping("wave_v", "wave_v"), New System.Data.Common.DataColumnMapping("frequency_type", "frequency_type"), New System.Data.Common.DataColumnMapping("percentage_correct", "percentage_correct"), New System.Data.Common.DataColumnMapping("db_level", "db_level"), New System.Data.Common.DataColumnMapping("db_level_qualifier", "db_level_qualifier"), New System.Data.Common.DataColumnMapping("masked", "masked"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daFreqMeas.UpdateCommand = Me.SqlUpdateCommand11
        '
        'SqlSelectCommand15
        '
        Me.SqlSelectCommand15.CommandText = "[procFrequencyMeasurementSelect]"
        Me.SqlSelectCommand15.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand15.Connection = Me.SqlConnection1
        Me.SqlSelectCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand11
        '
        Me.SqlInsertCommand11.CommandText = "[procFrequencyMeasurementCreate]"
        Me.SqlInsertCommand11.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand11.Connection = Me.SqlConnection1
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, "frequency"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wave_v", System.Data.SqlDbType.Int, 4, "wave_v"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 50, "frequency_type"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, "percentage_correct"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, "db_level"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "db_level_qualifier"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 50, "masked"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand11
        '
        Me.SqlUpdateCommand11.CommandText = "[procFrequencyMeasurementUpdate]"
        Me.SqlUpdateCommand11.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand11.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency", System.Data.SqlDbType.Int, 4, "frequency"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wave_v", System.Data.SqlDbType.Int, 4, "wave_v"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@frequency_type", System.Data.SqlDbType.VarChar, 50, "frequency_type"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@percentage_correct", System.Data.SqlDbType.TinyInt, 1, "percentage_correct"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, "db_level"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "db_level_qualifier"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@masked", System.Data.SqlDbType.VarChar, 50, "masked"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand11
        '
        Me.SqlDeleteCommand11.CommandText = "[procFrequencyMeasurementDelete]"
        Me.SqlDeleteCommand11.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand11.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daHearingDisp
        '
        Me.daHearingDisp.DeleteCommand = Me.SqlDeleteCommand12
        Me.daHearingDisp.InsertCommand = Me.SqlInsertCommand12
        Me.daHearingDisp.SelectCommand = Me.SqlSelectCommand16
        Me.daHearingDisp.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Hearing_Disposition", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("confirmed", "confirmed"), New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("confirmed_by_person_id", "confirmed_by_person_id"), New System.Data.Common.DataColumnMapping("disposition_type", "disposition_type"), New System.Data.Common.DataColumnMapping("degree_of_loss", "degree_of_loss"), New System.Data.Common.DataColumnMapping("configuration_of_loss", "configuration_of_loss"), New System.Data.Common.DataColumnMapping("date_confirmed", "date_confirmed"), New System.Data.Common.DataColumnMapping("db_level", "db_level"), New System.Data.Common.DataColumnMapping("db_level_qualifier", "db_level_qualifier"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("date_evaluated", "date_evaluated"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daHearingDisp.UpdateCommand = Me.SqlUpdateCommand12
        '
        'SqlSelectCommand16
        '
        Me.SqlSelectCommand16.CommandText = "[procHearingDispositionSelect]"
        Me.SqlSelectCommand16.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand16.Connection = Me.SqlConnection1
        Me.SqlSelectCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand12
        '
        Me.SqlInsertCommand12.CommandText = "[procHearingDispositionCreate]"
        Me.SqlInsertCommand12.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand12.Connection = Me.SqlConnection1
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed", System.Data.SqlDbType.VarChar, 50, "confirmed"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed_by_person_id", System.Data.SqlDbType.VarChar, 50, "confirmed_by_person_id"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@disposition_type", System.Data.SqlDbType.VarChar, 50, "disposition_type"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@degree_of_loss", System.Data.SqlDbType.VarChar, 50, "degree_of_loss"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@configuration_of_loss", System.Data.SqlDbType.VarChar, 50, "configuration_of_loss"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, "db_level"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "db_level_qualifier"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_evaluated", System.Data.SqlDbType.DateTime, 8, "date_evaluated"))
        Me.SqlInsertCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand12
        '
        Me.SqlUpdateCommand12.CommandText = "[procHearingDispositionUpdate]"
        Me.SqlUpdateCommand12.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand12.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed", System.Data.SqlDbType.VarChar, 50, "confirmed"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confirmed_by_person_id", System.Data.SqlDbType.VarChar, 50, "confirmed_by_person_id"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@disposition_type", System.Data.SqlDbType.VarChar, 50, "disposition_type"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@degree_of_loss", System.Data.SqlDbType.VarChar, 50, "degree_of_loss"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@configuration_of_loss", System.Data.SqlDbType.VarChar, 50, "configuration_of_loss"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level", System.Data.SqlDbType.Int, 4, "db_level"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "db_level_qualifier"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_evaluated", System.Data.SqlDbType.DateTime, 8, "date_evaluated"))
        Me.SqlUpdateCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand12
        '
        Me.SqlDeleteCommand12.CommandText = "[procHearingDispositionDelete]"
        Me.SqlDeleteCommand12.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand12.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand12.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInsurance
        '
        Me.daInsurance.DeleteCommand = Me.SqlDeleteCommand13
        Me.daInsurance.InsertCommand = Me.SqlInsertCommand13
        Me.daInsurance.SelectCommand = Me.SqlSelectCommand17
        Me.daInsurance.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Insurance_Policy", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("policy_holder_id", "policy_holder_id"), New System.Data.Common.DataColumnMapping("insurance_carrier_id", "insurance_carrier_id"), New System.Data.Common.DataColumnMapping("group_number", "group_number"), New System.Data.Common.DataColumnMapping("policy_number", "policy_number"), New System.Data.Common.DataColumnMapping("insurance_type", "insurance_type"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daInsurance.UpdateCommand = Me.SqlUpdateCommand13
        '
        'SqlSelectCommand17
        '
        Me.SqlSelectCommand17.CommandText = "[procInsurancePolicySelect]"
        Me.SqlSelectCommand17.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand17.Connection = Me.SqlConnection1
        Me.SqlSelectCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand13
        '
        Me.SqlInsertCommand13.CommandText = "[procInsurancePolicyCreate]"
        Me.SqlInsertCommand13.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand13.Connection = Me.SqlConnection1
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@policy_holder_id", System.Data.SqlDbType.UniqueIdentifier, 16, "policy_holder_id"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@insurance_carrier_id", System.Data.SqlDbType.VarChar, 50, "insurance_carrier_id"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_number", System.Data.SqlDbType.VarChar, 50, "group_number"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@policy_number", System.Data.SqlDbType.VarChar, 50, "policy_number"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@insurance_type", System.Data.SqlDbType.VarChar, 50, "insurance_type"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand13
        '
        Me.SqlUpdateCommand13.CommandText = "[procInsurancePolicyUpdate]"
        Me.SqlUpdateCommand13.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand13.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@policy_holder_id", System.Data.SqlDbType.UniqueIdentifier, 16, "policy_holder_id"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@insurance_carrier_id", System.Data.SqlDbType.VarChar, 50, "insurance_carrier_id"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@group_number", System.Data.SqlDbType.VarChar, 50, "group_number"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@policy_number", System.Data.SqlDbType.VarChar, 50, "policy_number"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@insurance_type", System.Data.SqlDbType.VarChar, 50, "insurance_type"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand13
        '
        Me.SqlDeleteCommand13.CommandText = "[procInsurancePolicyDelete]"
        Me.SqlDeleteCommand13.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand13.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand13.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daLetterCopy
        '
        Me.daLetterCopy.DeleteCommand = Me.SqlDeleteCommand14
        Me.daLetterCopy.InsertCommand = Me.SqlInsertCommand14
        Me.daLetterCopy.SelectCommand = Me.SqlSelectCommand18
        Me.daLetterCopy.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Letter_Copy", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("letter_id", "letter_id"), New System.Data.Common.DataColumnMapping("contact_id", "contact_id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("language_code", "language_code"), New System.Data.Common.DataColumnMapping("generated_on", "generated_on"), New System.Data.Common.DataColumnMapping("printed_on", "printed_on"), New System.Data.Common.DataColumnMapping("sent_on", "sent_on"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("archive_file", "archive_file"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("inQueue", "inQueue")})})
        Me.daLetterCopy.UpdateCommand = Me.SqlUpdateCommand14
        '
        'SqlSelectCommand18
        '
        Me.SqlSelectCommand18.CommandText = "[procLetterCopySelect]"
        Me.SqlSelectCommand18.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand18.Connection = Me.SqlConnection1
        Me.SqlSelectCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand14
        '
        Me.SqlInsertCommand14.CommandText = "[procLetterCopyCreate]"
        Me.SqlInsertCommand14.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand14.Connection = Me.SqlConnection1
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@letter_id", System.Data.SqlDbType.VarChar, 50, "letter_id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.VarChar, 50, "contact_id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@language_code", System.Data.SqlDbType.VarChar, 50, "language_code"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@generated_on", System.Data.SqlDbType.DateTime, 8, "generated_on"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printed_on", System.Data.SqlDbType.DateTime, 8, "printed_on"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sent_on", System.Data.SqlDbType.DateTime, 8, "sent_on"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@archive_file", System.Data.SqlDbType.VarChar, 50, "archive_file"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlInsertCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@inQueue", System.Data.SqlDbType.VarChar, 50, "inQueue"))
        '
        'SqlUpdateCommand14
        '
        Me.SqlUpdateCommand14.CommandText = "[procLetterCopyUpdate]"
        Me.SqlUpdateCommand14.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand14.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@letter_id", System.Data.SqlDbType.VarChar, 50, "letter_id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_id", System.Data.SqlDbType.VarChar, 50, "contact_id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@language_code", System.Data.SqlDbType.VarChar, 50, "language_code"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@generated_on", System.Data.SqlDbType.DateTime, 8, "generated_on"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@printed_on", System.Data.SqlDbType.DateTime, 8, "printed_on"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@sent_on", System.Data.SqlDbType.DateTime, 8, "sent_on"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@archive_file", System.Data.SqlDbType.VarChar, 50, "archive_file"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlUpdateCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@inQueue", System.Data.SqlDbType.VarChar, 50, "inQueue"))
        '
        'SqlDeleteCommand14
        '
        Me.SqlDeleteCommand14.CommandText = "[procLetterCopyDelete]"
        Me.SqlDeleteCommand14.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand14.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand14.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daParty
        '
        Me.daParty.DeleteCommand = Me.SqlDeleteCommand15
        Me.daParty.InsertCommand = Me.SqlInsertCommand15
        Me.daParty.SelectCommand = Me.SqlSelectCommand19
        Me.daParty.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Party", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("is_person", "is_person"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daParty.UpdateCommand = Me.SqlUpdateCommand15
        '
        'SqlSelectCommand19
        '
        Me.SqlSelectCommand19.CommandText = "[procPartySelect]"
        Me.SqlSelectCommand19.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand19.Connection = Me.SqlConnection1
        Me.SqlSelectCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand15
        '
        Me.SqlInsertCommand15.CommandText = "[procPartyCreate]"
        Me.SqlInsertCommand15.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand15.Connection = Me.SqlConnection1
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 50, "is_person"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand15
        '
        Me.SqlUpdateCommand15.CommandText = "[procPartyUpdate]"
        Me.SqlUpdateCommand15.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand15.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_person", System.Data.SqlDbType.VarChar, 50, "is_person"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand15
        '
        Me.SqlDeleteCommand15.CommandText = "[procPartyDelete]"
        Me.SqlDeleteCommand15.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand15.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand15.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daMedID
        '
        Me.daMedID.DeleteCommand = Me.SqlDeleteCommand16
        Me.daMedID.InsertCommand = Me.SqlInsertCommand16
        Me.daMedID.SelectCommand = Me.SqlSelectCommand20
        Me.daMedID.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person_Assigned_Medical_ID", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber"), New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("birth_id", "birth_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("date_assigned", "date_assigned"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("baby_name", "baby_name"), New System.Data.Common.DataColumnMapping("baby_dob", "baby_dob"), New System.Data.Common.DataColumnMapping("person_name", "person_name")})})
        Me.daMedID.UpdateCommand = Me.SqlUpdateCommand16
        '
        'SqlSelectCommand20
        '
        Me.SqlSelectCommand20.CommandText = "[procPersonAssignedMedicalIDSelect]"
        Me.SqlSelectCommand20.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand20.Connection = Me.SqlConnection1
        Me.SqlSelectCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand16
        '
        Me.SqlInsertCommand16.CommandText = "[procPersonAssignedMedicalIDCreate]"
        Me.SqlInsertCommand16.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand16.Connection = Me.SqlConnection1
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birth_id"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assigned", System.Data.SqlDbType.DateTime, 8, "date_assigned"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_name", System.Data.SqlDbType.VarChar, 50, "baby_name"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_dob", System.Data.SqlDbType.VarChar, 50, "baby_dob"))
        Me.SqlInsertCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_name", System.Data.SqlDbType.VarChar, 50, "person_name"))
        '
        'SqlUpdateCommand16
        '
        Me.SqlUpdateCommand16.CommandText = "[procPersonAssignedMedicalIDUpdate]"
        Me.SqlUpdateCommand16.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand16.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, "birth_id"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, "facility_id"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assigned", System.Data.SqlDbType.DateTime, 8, "date_assigned"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_name", System.Data.SqlDbType.VarChar, 50, "baby_name"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_dob", System.Data.SqlDbType.VarChar, 50, "baby_dob"))
        Me.SqlUpdateCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_name", System.Data.SqlDbType.VarChar, 50, "person_name"))
        '
        'SqlDeleteCommand16
        '
        Me.SqlDeleteCommand16.CommandText = "[procPersonAssignedMedicalIDDelete]"
        Me.SqlDeleteCommand16.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand16.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "person_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birth_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "birth_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand16.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEthnicity
        '
        Me.daEthnicity.DeleteCommand = Me.SqlDeleteCommand17
        Me.daEthnicity.InsertCommand = Me.SqlInsertCommand17
        Me.daEthnicity.SelectCommand = Me.SqlSelectCommand21
        Me.daEthnicity.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person_Has_Ethnicity", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("ethnicity_code", "ethnicity_code"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daEthnicity.UpdateCommand = Me.SqlUpdateCommand17
        '
        'SqlSelectCommand21
        '
        Me.SqlSelectCommand21.CommandText = "[procPersonHasEthnicitySelect]"
        Me.SqlSelectCommand21.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand21.Connection = Me.SqlConnection1
        Me.SqlSelectCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand17
        '
        Me.SqlInsertCommand17.CommandText = "[procPersonHasEthnicityCreate]"
        Me.SqlInsertCommand17.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand17.Connection = Me.SqlConnection1
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ethnicity_code", System.Data.SqlDbType.VarChar, 50, "ethnicity_code"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand17
        '
        Me.SqlUpdateCommand17.CommandText = "[procPersonHasEthnicityUpdate]"
        Me.SqlUpdateCommand17.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand17.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ethnicity_code", System.Data.SqlDbType.VarChar, 50, "ethnicity_code"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand17
        '
        Me.SqlDeleteCommand17.CommandText = "[procPersonHasEthnicityDelete]"
        Me.SqlDeleteCommand17.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand17.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "person_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand17.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ethnicity_code", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ethnicity_code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPersonRace
        '
        Me.daPersonRace.DeleteCommand = Me.SqlDeleteCommand18
        Me.daPersonRace.InsertCommand = Me.SqlInsertCommand18
        Me.daPersonRace.SelectCommand = Me.SqlSelectCommand22
        Me.daPersonRace.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person_Has_Race", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("race_code", "race_code"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daPersonRace.UpdateCommand = Me.SqlUpdateCommand18
        '
        'SqlSelectCommand22
        '
        Me.SqlSelectCommand22.CommandText = "[procPersonHasRaceSelect]"
        Me.SqlSelectCommand22.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand22.Connection = Me.SqlConnection1
        Me.SqlSelectCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand18
        '
        Me.SqlInsertCommand18.CommandText = "[procPersonHasRaceCreate]"
        Me.SqlInsertCommand18.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand18.Connection = Me.SqlConnection1
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.VarChar, 50, "race_code"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand18
        '
        Me.SqlUpdateCommand18.CommandText = "[procPersonHasRaceUpdate]"
        Me.SqlUpdateCommand18.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand18.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.VarChar, 50, "race_code"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand18
        '
        Me.SqlDeleteCommand18.CommandText = "[procPersonHasRaceDelete]"
        Me.SqlDeleteCommand18.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand18.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "person_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand18.Parameters.Add(New System.Data.SqlClient.SqlParameter("@race_code", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "race_code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daReadsLang
        '
        Me.daReadsLang.DeleteCommand = Me.SqlDeleteCommand19
        Me.daReadsLang.InsertCommand = Me.SqlInsertCommand19
        Me.daReadsLang.SelectCommand = Me.SqlSelectCommand23
        Me.daReadsLang.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person_Reads_Language", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("person_id", "person_id"), New System.Data.Common.DataColumnMapping("language_code", "language_code"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daReadsLang.UpdateCommand = Me.SqlUpdateCommand19
        '
        'SqlSelectCommand23
        '
        Me.SqlSelectCommand23.CommandText = "[procPersonReadsLanguageSelect]"
        Me.SqlSelectCommand23.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand23.Connection = Me.SqlConnection1
        Me.SqlSelectCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand19
        '
        Me.SqlInsertCommand19.CommandText = "[procPersonReadsLanguageCreate]"
        Me.SqlInsertCommand19.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand19.Connection = Me.SqlConnection1
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@language_code", System.Data.SqlDbType.VarChar, 50, "language_code"))
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand19
        '
        Me.SqlUpdateCommand19.CommandText = "[procPersonReadsLanguageUpdate]"
        Me.SqlUpdateCommand19.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand19.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, "person_id"))
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@language_code", System.Data.SqlDbType.VarChar, 50, "language_code"))
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand19
        '
        Me.SqlDeleteCommand19.CommandText = "[procPersonReadsLanguageDelete]"
        Me.SqlDeleteCommand19.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand19.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "person_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand19.Parameters.Add(New System.Data.SqlClient.SqlParameter("@language_code", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "language_code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPerson
        '
        Me.daPerson.DeleteCommand = Me.SqlDeleteCommand20
        Me.daPerson.InsertCommand = Me.SqlInsertCommand20
        Me.daPerson.SelectCommand = Me.SqlSelectCommand24
        Me.daPerson.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Person", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("person_type", "person_type"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("national_id", "national_id"), New System.Data.Common.DataColumnMapping("birthdate_dy", "birthdate_dy"), New System.Data.Common.DataColumnMapping("birthdate_mo", "birthdate_mo"), New System.Data.Common.DataColumnMapping("birthdate_yr", "birthdate_yr"), New System.Data.Common.DataColumnMapping("suffix", "suffix"), New System.Data.Common.DataColumnMapping("honorific", "honorific"), New System.Data.Common.DataColumnMapping("preferred_name", "preferred_name"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("job_title", "job_title"), New System.Data.Common.DataColumnMapping("preferred_language_code", "preferred_language_code"), New System.Data.Common.DataColumnMapping("organization", "organization"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber"), New System.Data.Common.DataColumnMapping("for_party_id", "for_party_id"), New System.Data.Common.DataColumnMapping("contact_role_type", "contact_role_type"), New System.Data.Common.DataColumnMapping("role_start", "role_start"), New System.Data.Common.DataColumnMapping("role_end", "role_end"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("education_level", "education_level")})})
        Me.daPerson.UpdateCommand = Me.SqlUpdateCommand20
        '
        'SqlSelectCommand24
        '
        Me.SqlSelectCommand24.CommandText = "[procPersonSelect]"
        Me.SqlSelectCommand24.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand24.Connection = Me.SqlConnection1
        Me.SqlSelectCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand20
        '
        Me.SqlInsertCommand20.CommandText = "[procPersonCreate]"
        Me.SqlInsertCommand20.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand20.Connection = Me.SqlConnection1
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 50, "deceased"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_dy", System.Data.SqlDbType.TinyInt, 1, "deceased_date_dy"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 50, "organization"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.VarChar, 50, "contact_role_type"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlInsertCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
        '
        'SqlUpdateCommand20
        '
        Me.SqlUpdateCommand20.CommandText = "[procPersonUpdate]"
        Me.SqlUpdateCommand20.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand20.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 50, "organization"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "for_party_id"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_role_type", System.Data.SqlDbType.VarChar, 50, "contact_role_type"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_start", System.Data.SqlDbType.DateTime, 8, "role_start"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@role_end", System.Data.SqlDbType.DateTime, 8, "role_end"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
        '
        'SqlDeleteCommand20
        '
        Me.SqlDeleteCommand20.CommandText = "[procPersonDelete]"
        Me.SqlDeleteCommand20.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand20.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPhone
        '
        Me.daPhone.DeleteCommand = Me.SqlDeleteCommand21
        Me.daPhone.InsertCommand = Me.SqlInsertCommand21
        Me.daPhone.SelectCommand = Me.SqlSelectCommand25
        Me.daPhone.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Phone_Number", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("status_code", "status_code"), New System.Data.Common.DataColumnMapping("purpose", "purpose"), New System.Data.Common.DataColumnMapping("best_time_start", "best_time_start"), New System.Data.Common.DataColumnMapping("best_time_end", "best_time_end"), New System.Data.Common.DataColumnMapping("source", "source"), New System.Data.Common.DataColumnMapping("confidence_level", "confidence_level"), New System.Data.Common.DataColumnMapping("start_date_dy", "start_date_dy"), New System.Data.Common.DataColumnMapping("start_date_mo", "start_date_mo"), New System.Data.Common.DataColumnMapping("start_date_yr", "start_date_yr"), New System.Data.Common.DataColumnMapping("end_date_dy", "end_date_dy"), New System.Data.Common.DataColumnMapping("end_date_mo", "end_date_mo"), New System.Data.Common.DataColumnMapping("end_date_yr", "end_date_yr"), New System.Data.Common.DataColumnMapping("phone_format_id", "phone_format_id"), New System.Data.Common.DataColumnMapping("ph_number", "ph_number"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daPhone.UpdateCommand = Me.SqlUpdateCommand21
        '
        'SqlSelectCommand25
        '
        Me.SqlSelectCommand25.CommandText = "[procPhoneNumberSelect]"
        Me.SqlSelectCommand25.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand25.Connection = Me.SqlConnection1
        Me.SqlSelectCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand21
        '
        Me.SqlInsertCommand21.CommandText = "[procPhoneNumberCreate]"
        Me.SqlInsertCommand21.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand21.Connection = Me.SqlConnection1
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_time_start", System.Data.SqlDbType.SmallInt, 2, "best_time_start"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_time_end", System.Data.SqlDbType.SmallInt, 2, "best_time_end"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone_format_id", System.Data.SqlDbType.UniqueIdentifier, 16, "phone_format_id"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ph_number", System.Data.SqlDbType.VarChar, 50, "ph_number"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand21
        '
        Me.SqlUpdateCommand21.CommandText = "[procPhoneNumberUpdate]"
        Me.SqlUpdateCommand21.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand21.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_code", System.Data.SqlDbType.VarChar, 50, "status_code"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@purpose", System.Data.SqlDbType.VarChar, 50, "purpose"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_time_start", System.Data.SqlDbType.SmallInt, 2, "best_time_start"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@best_time_end", System.Data.SqlDbType.SmallInt, 2, "best_time_end"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source", System.Data.SqlDbType.VarChar, 50, "source"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@confidence_level", System.Data.SqlDbType.Float, 8, "confidence_level"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_dy", System.Data.SqlDbType.TinyInt, 1, "start_date_dy"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_mo", System.Data.SqlDbType.TinyInt, 1, "start_date_mo"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@start_date_yr", System.Data.SqlDbType.SmallInt, 2, "start_date_yr"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_dy", System.Data.SqlDbType.TinyInt, 1, "end_date_dy"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_mo", System.Data.SqlDbType.TinyInt, 1, "end_date_mo"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@end_date_yr", System.Data.SqlDbType.SmallInt, 2, "end_date_yr"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@phone_format_id", System.Data.SqlDbType.UniqueIdentifier, 16, "phone_format_id"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ph_number", System.Data.SqlDbType.VarChar, 50, "ph_number"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand21
        '
        Me.SqlDeleteCommand21.CommandText = "[procPhoneNumberDelete]"
        Me.SqlDeleteCommand21.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand21.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand21.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daProperty
        '
        Me.daProperty.DeleteCommand = Me.SqlDeleteCommand22
        Me.daProperty.InsertCommand = Me.SqlInsertCommand22
        Me.daProperty.SelectCommand = Me.SqlSelectCommand26
        Me.daProperty.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Property", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("obj_id", "obj_id"), New System.Data.Common.DataColumnMapping("obj_type", "obj_type"), New System.Data.Common.DataColumnMapping("property_name", "property_name"), New System.Data.Common.DataColumnMapping("value", "value"), New System.Data.Common.DataColumnMapping("date_created", "date_created"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_nbr", "change_nbr"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("obj_property_name_code", "obj_property_name_code"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daProperty.UpdateCommand = Me.SqlUpdateCommand22
        '
        'SqlSelectCommand26
        '
        Me.SqlSelectCommand26.CommandText = "[procPropertySelect]"
        Me.SqlSelectCommand26.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand26.Connection = Me.SqlConnection1
        Me.SqlSelectCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand22
        '
        Me.SqlInsertCommand22.CommandText = "[procPropertyCreate]"
        Me.SqlInsertCommand22.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand22.Connection = Me.SqlConnection1
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.VarChar, 50, "obj_type"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@property_name", System.Data.SqlDbType.VarChar, 50, "property_name"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 50, "value"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_nbr", System.Data.SqlDbType.TinyInt, 1, "change_nbr"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_property_name_code", System.Data.SqlDbType.VarChar, 50, "obj_property_name_code"))
        Me.SqlInsertCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand22
        '
        Me.SqlUpdateCommand22.CommandText = "[procPropertyUpdate]"
        Me.SqlUpdateCommand22.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand22.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_id", System.Data.SqlDbType.UniqueIdentifier, 16, "obj_id"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type", System.Data.SqlDbType.VarChar, 50, "obj_type"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@property_name", System.Data.SqlDbType.VarChar, 50, "property_name"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@value", System.Data.SqlDbType.VarChar, 50, "value"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_created", System.Data.SqlDbType.DateTime, 8, "date_created"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_nbr", System.Data.SqlDbType.TinyInt, 1, "change_nbr"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_property_name_code", System.Data.SqlDbType.VarChar, 50, "obj_property_name_code"))
        Me.SqlUpdateCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand22
        '
        Me.SqlDeleteCommand22.CommandText = "[procPropertyDelete]"
        Me.SqlDeleteCommand22.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand22.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand22.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRecAction
        '
        Me.daRecAction.DeleteCommand = Me.SqlDeleteCommand23
        Me.daRecAction.InsertCommand = Me.SqlInsertCommand23
        Me.daRecAction.SelectCommand = Me.SqlSelectCommand27
        Me.daRecAction.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Recommended_Action", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("medical_person_id", "medical_person_id"), New System.Data.Common.DataColumnMapping("resp_person_id", "resp_person_id"), New System.Data.Common.DataColumnMapping("date_confirmed", "date_confirmed"), New System.Data.Common.DataColumnMapping("date_recommended", "date_recommended"), New System.Data.Common.DataColumnMapping("type", "type"), New System.Data.Common.DataColumnMapping("action_description", "action_description"), New System.Data.Common.DataColumnMapping("target_dy", "target_dy"), New System.Data.Common.DataColumnMapping("target_mo", "target_mo"), New System.Data.Common.DataColumnMapping("target_yr", "target_yr"), New System.Data.Common.DataColumnMapping("status", "status"), New System.Data.Common.DataColumnMapping("date_status_changed", "date_status_changed"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("resp_party_id", "resp_party_id"), New System.Data.Common.DataColumnMapping("contact_type", "contact_type")})})
        Me.daRecAction.UpdateCommand = Me.SqlUpdateCommand23
        '
        'SqlSelectCommand27
        '
        Me.SqlSelectCommand27.CommandText = "[procRecommendedActionSelect]"
        Me.SqlSelectCommand27.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand27.Connection = Me.SqlConnection1
        Me.SqlSelectCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand23
        '
        Me.SqlInsertCommand23.CommandText = "[procRecommendedActionCreate]"
        Me.SqlInsertCommand23.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand23.Connection = Me.SqlConnection1
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_person_id", System.Data.SqlDbType.VarChar, 50, "resp_person_id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_recommended", System.Data.SqlDbType.DateTime, 8, "date_recommended"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 50, "type"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@action_description", System.Data.SqlDbType.VarChar, 50, "action_description"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_dy", System.Data.SqlDbType.TinyInt, 1, "target_dy"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_mo", System.Data.SqlDbType.TinyInt, 1, "target_mo"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_yr", System.Data.SqlDbType.SmallInt, 2, "target_yr"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.VarChar, 50, "status"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_status_changed", System.Data.SqlDbType.DateTime, 8, "date_status_changed"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_party_id", System.Data.SqlDbType.VarChar, 50, "resp_party_id"))
        Me.SqlInsertCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_type", System.Data.SqlDbType.VarChar, 50, "contact_type"))
        '
        'SqlUpdateCommand23
        '
        Me.SqlUpdateCommand23.CommandText = "[procRecommendedActionUpdate]"
        Me.SqlUpdateCommand23.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand23.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@medical_person_id", System.Data.SqlDbType.VarChar, 50, "medical_person_id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_person_id", System.Data.SqlDbType.VarChar, 50, "resp_person_id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_confirmed", System.Data.SqlDbType.DateTime, 8, "date_confirmed"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_recommended", System.Data.SqlDbType.DateTime, 8, "date_recommended"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@type", System.Data.SqlDbType.VarChar, 50, "type"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@action_description", System.Data.SqlDbType.VarChar, 50, "action_description"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_dy", System.Data.SqlDbType.TinyInt, 1, "target_dy"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_mo", System.Data.SqlDbType.TinyInt, 1, "target_mo"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@target_yr", System.Data.SqlDbType.SmallInt, 2, "target_yr"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.VarChar, 50, "status"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_status_changed", System.Data.SqlDbType.DateTime, 8, "date_status_changed"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@resp_party_id", System.Data.SqlDbType.VarChar, 50, "resp_party_id"))
        Me.SqlUpdateCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@contact_type", System.Data.SqlDbType.VarChar, 50, "contact_type"))
        '
        'SqlDeleteCommand23
        '
        Me.SqlDeleteCommand23.CommandText = "[procRecommendedActionDelete]"
        Me.SqlDeleteCommand23.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand23.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand23.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRiskResult
        '
        Me.daRiskResult.DeleteCommand = Me.SqlDeleteCommand24
        Me.daRiskResult.InsertCommand = Me.SqlInsertCommand24
        Me.daRiskResult.SelectCommand = Me.SqlSelectCommand28
        Me.daRiskResult.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Indicator_Result", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("indicators_id", "indicators_id"), New System.Data.Common.DataColumnMapping("indicator_id", "indicator_id"), New System.Data.Common.DataColumnMapping("source_id", "source_id"), New System.Data.Common.DataColumnMapping("result", "result"), New System.Data.Common.DataColumnMapping("details", "details"), New System.Data.Common.DataColumnMapping("date_assessed", "date_assessed"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daRiskResult.UpdateCommand = Me.SqlUpdateCommand24
        '
        'SqlSelectCommand28
        '
        Me.SqlSelectCommand28.CommandText = "[procRiskIndicatorResultSelect]"
        Me.SqlSelectCommand28.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand28.Connection = Me.SqlConnection1
        Me.SqlSelectCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand24
        '
        Me.SqlInsertCommand24.CommandText = "[procRiskIndicatorResultCreate]"
        Me.SqlInsertCommand24.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand24.Connection = Me.SqlConnection1
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicators_id"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.VarChar, 50, "indicator_id"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_id", System.Data.SqlDbType.VarChar, 50, "source_id"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 50, "result"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@details", System.Data.SqlDbType.VarChar, 50, "details"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assessed", System.Data.SqlDbType.DateTime, 8, "date_assessed"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlUpdateCommand24
        '
        Me.SqlUpdateCommand24.CommandText = "[procRiskIndicatorResultUpdate]"
        Me.SqlUpdateCommand24.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand24.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, "indicators_id"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.VarChar, 50, "indicator_id"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@source_id", System.Data.SqlDbType.VarChar, 50, "source_id"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 50, "result"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@details", System.Data.SqlDbType.VarChar, 50, "details"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_assessed", System.Data.SqlDbType.DateTime, 8, "date_assessed"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'SqlDeleteCommand24
        '
        Me.SqlDeleteCommand24.CommandText = "[procRiskIndicatorResultDelete]"
        Me.SqlDeleteCommand24.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand24.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicators_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "indicators_id", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@indicator_id", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "indicator_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRisks
        '
        Me.daRisks.DeleteCommand = Me.SqlDeleteCommand25
        Me.daRisks.InsertCommand = Me.SqlInsertCommand25
        Me.daRisks.SelectCommand = Me.SqlSelectCommand29
        Me.daRisks.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Risk_Indicators", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("date_frozen", "date_frozen"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daRisks.UpdateCommand = Me.SqlUpdateCommand25
        '
        'SqlSelectCommand29
        '
        Me.SqlSelectCommand29.CommandText = "[procRiskIndicatorsSelect]"
        Me.SqlSelectCommand29.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand29.Connection = Me.SqlConnection1
        Me.SqlSelectCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand29.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand25
        '
        Me.SqlInsertCommand25.CommandText = "[procRiskIndicatorsCreate]"
        Me.SqlInsertCommand25.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand25.Connection = Me.SqlConnection1
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_frozen", System.Data.SqlDbType.DateTime, 8, "date_frozen"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand25
        '
        Me.SqlUpdateCommand25.CommandText = "[procRiskIndicatorsUpdate]"
        Me.SqlUpdateCommand25.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand25.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_frozen", System.Data.SqlDbType.DateTime, 8, "date_frozen"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand25
        '
        Me.SqlDeleteCommand25.CommandText = "[procRiskIndicatorsDelete]"
        Me.SqlDeleteCommand25.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand25.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'dastateHistory
        '
        Me.dastateHistory.DeleteCommand = Me.SqlDeleteCommand26
        Me.dastateHistory.InsertCommand = Me.SqlInsertCommand26
        Me.dastateHistory.SelectCommand = Me.SqlSelectCommand30
        Me.dastateHistory.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "State_History_Record", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("transition_code", "transition_code"), New System.Data.Common.DataColumnMapping("entered_datetime", "entered_datetime"), New System.Data.Common.DataColumnMapping("exited_datetime", "exited_datetime"), New System.Data.Common.DataColumnMapping("reason", "reason"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.dastateHistory.UpdateCommand = Me.SqlUpdateCommand26
        '
        'SqlSelectCommand30
        '
        Me.SqlSelectCommand30.CommandText = "[procStateHistoryRecordSelect]"
        Me.SqlSelectCommand30.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand30.Connection = Me.SqlConnection1
        Me.SqlSelectCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand30.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand26
        '
        Me.SqlInsertCommand26.CommandText = "[procStateHistoryRecordCreate]"
        Me.SqlInsertCommand26.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand26.Connection = Me.SqlConnection1
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transition_code", System.Data.SqlDbType.VarChar, 50, "transition_code"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlUpdateCommand26
        '
        Me.SqlUpdateCommand26.CommandText = "[procStateHistoryRecordUpdate]"
        Me.SqlUpdateCommand26.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand26.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transition_code", System.Data.SqlDbType.VarChar, 50, "transition_code"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'SqlDeleteCommand26
        '
        Me.SqlDeleteCommand26.CommandText = "[procStateHistoryRecordDelete]"
        Me.SqlDeleteCommand26.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand26.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand26.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTests
        '
        Me.daTests.DeleteCommand = Me.SqlDeleteCommand27
        Me.daTests.InsertCommand = Me.SqlInsertCommand27
        Me.daTests.SelectCommand = Me.SqlSelectCommand31
        Me.daTests.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Test", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ID", "ID"), New System.Data.Common.DataColumnMapping("event_id", "event_id"), New System.Data.Common.DataColumnMapping("test_type", "test_type"), New System.Data.Common.DataColumnMapping("screener_id", "screener_id"), New System.Data.Common.DataColumnMapping("ear", "ear"), New System.Data.Common.DataColumnMapping("result", "result"), New System.Data.Common.DataColumnMapping("test_invalid", "test_invalid"), New System.Data.Common.DataColumnMapping("reason_for_invalid", "reason_for_invalid"), New System.Data.Common.DataColumnMapping("click_vs_tone", "click_vs_tone"), New System.Data.Common.DataColumnMapping("wave_v", "wave_v"), New System.Data.Common.DataColumnMapping("conduction", "conduction"), New System.Data.Common.DataColumnMapping("tymp_probe_frequency", "tymp_probe_frequency"), New System.Data.Common.DataColumnMapping("click_db_level", "click_db_level"), New System.Data.Common.DataColumnMapping("click_db_level_qualifier", "click_db_level_qualifier"), New System.Data.Common.DataColumnMapping("equip_test_id", "equip_test_id"), New System.Data.Common.DataColumnMapping("merge_source_id", "merge_source_id"), New System.Data.Common.DataColumnMapping("test_date", "test_date"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("scale", "scale")})})
        Me.daTests.UpdateCommand = Me.SqlUpdateCommand27
        '
        'SqlSelectCommand31
        '
        Me.SqlSelectCommand31.CommandText = "[procTestSelect]"
        Me.SqlSelectCommand31.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand31.Connection = Me.SqlConnection1
        Me.SqlSelectCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand31.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand27
        '
        Me.SqlInsertCommand27.CommandText = "[procTestCreate]"
        Me.SqlInsertCommand27.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand27.Connection = Me.SqlConnection1
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, "ID"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "event_id"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_type", System.Data.SqlDbType.VarChar, 50, "test_type"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@screener_id", System.Data.SqlDbType.VarChar, 50, "screener_id"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 50, "result"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_invalid", System.Data.SqlDbType.VarChar, 50, "test_invalid"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason_for_invalid", System.Data.SqlDbType.VarChar, 50, "reason_for_invalid"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_vs_tone", System.Data.SqlDbType.VarChar, 50, "click_vs_tone"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wave_v", System.Data.SqlDbType.Int, 4, "wave_v"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conduction", System.Data.SqlDbType.VarChar, 50, "conduction"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tymp_probe_frequency", System.Data.SqlDbType.Int, 4, "tymp_probe_frequency"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_db_level", System.Data.SqlDbType.Int, 4, "click_db_level"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "click_db_level_qualifier"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@equip_test_id", System.Data.SqlDbType.VarChar, 50, "equip_test_id"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_source_id", System.Data.SqlDbType.Int, 4, "merge_source_id"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_date", System.Data.SqlDbType.DateTime, 8, "test_date"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlInsertCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@scale", System.Data.SqlDbType.VarChar, 50, "scale"))
        '
        'SqlUpdateCommand27
        '
        Me.SqlUpdateCommand27.CommandText = "[procTestUpdate]"
        Me.SqlUpdateCommand27.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand27.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, "ID"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@event_id", System.Data.SqlDbType.UniqueIdentifier, 16, "event_id"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_type", System.Data.SqlDbType.VarChar, 50, "test_type"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@screener_id", System.Data.SqlDbType.VarChar, 50, "screener_id"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ear", System.Data.SqlDbType.VarChar, 50, "ear"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@result", System.Data.SqlDbType.VarChar, 50, "result"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_invalid", System.Data.SqlDbType.VarChar, 50, "test_invalid"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason_for_invalid", System.Data.SqlDbType.VarChar, 50, "reason_for_invalid"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_vs_tone", System.Data.SqlDbType.VarChar, 50, "click_vs_tone"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@wave_v", System.Data.SqlDbType.Int, 4, "wave_v"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@conduction", System.Data.SqlDbType.VarChar, 50, "conduction"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@tymp_probe_frequency", System.Data.SqlDbType.Int, 4, "tymp_probe_frequency"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_db_level", System.Data.SqlDbType.Int, 4, "click_db_level"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@click_db_level_qualifier", System.Data.SqlDbType.VarChar, 50, "click_db_level_qualifier"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@equip_test_id", System.Data.SqlDbType.VarChar, 50, "equip_test_id"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_source_id", System.Data.SqlDbType.Int, 4, "merge_source_id"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_date", System.Data.SqlDbType.DateTime, 8, "test_date"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlUpdateCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@scale", System.Data.SqlDbType.VarChar, 50, "scale"))
        '
        'SqlDeleteCommand27
        '
        Me.SqlDeleteCommand27.CommandText = "[procTestDelete]"
        Me.SqlDeleteCommand27.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand27.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand27.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTransfer
        '
        Me.daTransfer.DeleteCommand = Me.SqlDeleteCommand28
        Me.daTransfer.InsertCommand = Me.SqlInsertCommand28
        Me.daTransfer.SelectCommand = Me.SqlSelectCommand32
        Me.daTransfer.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Transfer", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("from_facility", "from_facility"), New System.Data.Common.DataColumnMapping("to_facility", "to_facility"), New System.Data.Common.DataColumnMapping("transfered_date", "transfered_date"), New System.Data.Common.DataColumnMapping("reason", "reason"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("centralized_db_transfer", "centralized_db_transfer")})})
        Me.daTransfer.UpdateCommand = Me.SqlUpdateCommand28
        '
        'SqlSelectCommand32
        '
        Me.SqlSelectCommand32.CommandText = "[procTransferSelect]"
        Me.SqlSelectCommand32.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand32.Connection = Me.SqlConnection1
        Me.SqlSelectCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.SqlSelectCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand28
        '
        Me.SqlInsertCommand28.CommandText = "[procTransferCreate]"
        Me.SqlInsertCommand28.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand28.Connection = Me.SqlConnection1
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_facility", System.Data.SqlDbType.VarChar, 50, "from_facility"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_facility", System.Data.SqlDbType.VarChar, 50, "to_facility"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transfered_date", System.Data.SqlDbType.DateTime, 8, "transfered_date"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlInsertCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized_db_transfer", System.Data.SqlDbType.VarChar, 50, "centralized_db_transfer"))
        '
        'SqlUpdateCommand28
        '
        Me.SqlUpdateCommand28.CommandText = "[procTransferUpdate]"
        Me.SqlUpdateCommand28.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand28.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_facility", System.Data.SqlDbType.VarChar, 50, "from_facility"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_facility", System.Data.SqlDbType.VarChar, 50, "to_facility"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@transfered_date", System.Data.SqlDbType.DateTime, 8, "transfered_date"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.SqlUpdateCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@centralized_db_transfer", System.Data.SqlDbType.VarChar, 50, "centralized_db_transfer"))
        '
        'SqlDeleteCommand28
        '
        Me.SqlDeleteCommand28.CommandText = "[procTransferDelete]"
        Me.SqlDeleteCommand28.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand28.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daContactType
        '
        Me.daContactType.DeleteCommand = Me.SqlDeleteCommand1ct
        Me.daContactType.InsertCommand = Me.SqlInsertCommand1ct
        Me.daContactType.SelectCommand = Me.SqlSelectCommand1ct
        Me.daContactType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Contact_Role_Type", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("relation_used_for", "relation_used_for"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.daContactType.UpdateCommand = Me.SqlUpdateCommand1ct
        '
        'SqlSelectCommand1ct
        '
        Me.SqlSelectCommand1ct.CommandText = "[procContactRoleTypeSelect]"
        Me.SqlSelectCommand1ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand1ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand1ct
        '
        Me.SqlInsertCommand1ct.CommandText = "[procContactRoleTypeCreate]"
        Me.SqlInsertCommand1ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand1ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@relation_used_for", System.Data.SqlDbType.TinyInt, 1, "relation_used_for"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand1ct
        '
        Me.SqlUpdateCommand1ct.CommandText = "[procContactRoleTypeUpdate]"
        Me.SqlUpdateCommand1ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand1ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@relation_used_for", System.Data.SqlDbType.TinyInt, 1, "relation_used_for"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand1ct
        '
        Me.SqlDeleteCommand1ct.CommandText = "[procContactRoleTypeDelete]"
        Me.SqlDeleteCommand1ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand1ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand1ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInsuranceType
        '
        Me.daInsuranceType.DeleteCommand = Me.SqlDeleteCommand2ct
        Me.daInsuranceType.InsertCommand = Me.SqlInsertCommand2ct
        Me.daInsuranceType.SelectCommand = Me.SqlSelectCommand2ct
        Me.daInsuranceType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Insurance_Type", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.daInsuranceType.UpdateCommand = Me.SqlUpdateCommand2ct
        '
        'SqlSelectCommand2ct
        '
        Me.SqlSelectCommand2ct.CommandText = "[procInsuranceTypeSelect]"
        Me.SqlSelectCommand2ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand2ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand2ct
        '
        Me.SqlInsertCommand2ct.CommandText = "[procInsuranceTypeCreate]"
        Me.SqlInsertCommand2ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand2ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand2ct
        '
        Me.SqlUpdateCommand2ct.CommandText = "[procInsuranceTypeUpdate]"
        Me.SqlUpdateCommand2ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand2ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand2ct
        '
        Me.SqlDeleteCommand2ct.CommandText = "[procInsuranceTypeDelete]"
        Me.SqlDeleteCommand2ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand2ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand2ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daNurseryType
        '
        Me.daNurseryType.DeleteCommand = Me.SqlDeleteCommand3ct
        Me.daNurseryType.InsertCommand = Me.SqlInsertCommand3ct
        Me.daNurseryType.SelectCommand = Me.SqlSelectCommand3ct
        Me.daNurseryType.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Nursery_Level", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.daNurseryType.UpdateCommand = Me.SqlUpdateCommand3ct
        '
        'SqlSelectCommand3ct
        '
        Me.SqlSelectCommand3ct.CommandText = "[procNurseryLevelSelect]"
        Me.SqlSelectCommand3ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand3ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand3ct
        '
        Me.SqlInsertCommand3ct.CommandText = "[procNurseryLevelCreate]"
        Me.SqlInsertCommand3ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand3ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand3ct
        '
        Me.SqlUpdateCommand3ct.CommandText = "[procNurseryLevelUpdate]"
        Me.SqlUpdateCommand3ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand3ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand3ct
        '
        Me.SqlDeleteCommand3ct.CommandText = "[procNurseryLevelDelete]"
        Me.SqlDeleteCommand3ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand3ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand3ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daObjPropName
        '
        Me.daObjPropName.DeleteCommand = Me.SqlDeleteCommand4ct
        Me.daObjPropName.InsertCommand = Me.SqlInsertCommand4ct
        Me.daObjPropName.SelectCommand = Me.SqlSelectCommand4ct
        Me.daObjPropName.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Object_Property_Name", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("obj_type_code", "obj_type_code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("possible_values", "possible_values")})})
        Me.daObjPropName.UpdateCommand = Me.SqlUpdateCommand4ct
        '
        'SqlSelectCommand4ct
        '
        Me.SqlSelectCommand4ct.CommandText = "[procObjectPropertyNameSelect]"
        Me.SqlSelectCommand4ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand4ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand4ct
        '
        Me.SqlInsertCommand4ct.CommandText = "[procObjectPropertyNameCreate]"
        Me.SqlInsertCommand4ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand4ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type_code", System.Data.SqlDbType.VarChar, 50, "obj_type_code"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@possible_values", System.Data.SqlDbType.VarChar, 50, "possible_values"))
        '
        'SqlUpdateCommand4ct
        '
        Me.SqlUpdateCommand4ct.CommandText = "[procObjectPropertyNameUpdate]"
        Me.SqlUpdateCommand4ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand4ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@obj_type_code", System.Data.SqlDbType.VarChar, 50, "obj_type_code"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@possible_values", System.Data.SqlDbType.VarChar, 50, "possible_values"))
        '
        'SqlDeleteCommand4ct
        '
        Me.SqlDeleteCommand4ct.CommandText = "[procObjectPropertyNameDelete]"
        Me.SqlDeleteCommand4ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand4ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand4ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daRaces
        '
        Me.daRaces.DeleteCommand = Me.SqlDeleteCommand5ct
        Me.daRaces.InsertCommand = Me.SqlInsertCommand5ct
        Me.daRaces.SelectCommand = Me.SqlSelectCommand5ct
        Me.daRaces.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Race", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.daRaces.UpdateCommand = Me.SqlUpdateCommand5ct
        '
        'SqlSelectCommand5ct
        '
        Me.SqlSelectCommand5ct.CommandText = "[procRaceSelect]"
        Me.SqlSelectCommand5ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand5ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand5ct
        '
        Me.SqlInsertCommand5ct.CommandText = "[procRaceCreate]"
        Me.SqlInsertCommand5ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand5ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand5ct
        '
        Me.SqlUpdateCommand5ct.CommandText = "[procRaceUpdate]"
        Me.SqlUpdateCommand5ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand5ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand5ct
        '
        Me.SqlDeleteCommand5ct.CommandText = "[procRaceDelete]"
        Me.SqlDeleteCommand5ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand5ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand5ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daLanguage
        '
        Me.daLanguage.DeleteCommand = Me.SqlDeleteCommand6ct
        Me.daLanguage.InsertCommand = Me.SqlInsertCommand6ct
        Me.daLanguage.SelectCommand = Me.SqlSelectCommand6ct
        Me.daLanguage.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "World_Language", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("code", "code"), New System.Data.Common.DataColumnMapping("alt_code", "alt_code"), New System.Data.Common.DataColumnMapping("description", "description"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("list_order", "list_order"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id")})})
        Me.daLanguage.UpdateCommand = Me.SqlUpdateCommand6ct
        '
        'SqlSelectCommand6ct
        '
        Me.SqlSelectCommand6ct.CommandText = "[procWorldLanguageSelect]"
        Me.SqlSelectCommand6ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectCommand6ct.Connection = Me.SqlConnection1
        Me.SqlSelectCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertCommand6ct
        '
        Me.SqlInsertCommand6ct.CommandText = "[procWorldLanguageCreate]"
        Me.SqlInsertCommand6ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertCommand6ct.Connection = Me.SqlConnection1
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlUpdateCommand6ct
        '
        Me.SqlUpdateCommand6ct.CommandText = "[procWorldLanguageUpdate]"
        Me.SqlUpdateCommand6ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateCommand6ct.Connection = Me.SqlConnection1
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, "code"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_code", System.Data.SqlDbType.VarChar, 50, "alt_code"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@description", System.Data.SqlDbType.VarChar, 50, "description"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@list_order", System.Data.SqlDbType.TinyInt, 1, "list_order"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        '
        'SqlDeleteCommand6ct
        '
        Me.SqlDeleteCommand6ct.CommandText = "[procWorldLanguageDelete]"
        Me.SqlDeleteCommand6ct.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteCommand6ct.Connection = Me.SqlConnection1
        Me.SqlDeleteCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteCommand6ct.Parameters.Add(New System.Data.SqlClient.SqlParameter("@code", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "code", System.Data.DataRowVersion.Original, Nothing))
        '
        'daSystemPerson
        '
        Me.daSystemPerson.DeleteCommand = Me.SqlDeleteSysPerson
        Me.daSystemPerson.InsertCommand = Me.SqlInsertSysPerson
        Me.daSystemPerson.SelectCommand = Me.SqlSelectSysPerson
        Me.daSystemPerson.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "System_Person", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("person_type", "person_type"), New System.Data.Common.DataColumnMapping("deceased_date_mo", "deceased_date_mo"), New System.Data.Common.DataColumnMapping("deceased_date_yr", "deceased_date_yr"), New System.Data.Common.DataColumnMapping("deceased", "deceased"), New System.Data.Common.DataColumnMapping("last_name", "last_name"), New System.Data.Common.DataColumnMapping("first_name", "first_name"), New System.Data.Common.DataColumnMapping("middle_names", "middle_names"), New System.Data.Common.DataColumnMapping("national_id", "national_id"), New System.Data.Common.DataColumnMapping("birthdate_dy", "birthdate_dy"), New System.Data.Common.DataColumnMapping("birthdate_mo", "birthdate_mo"), New System.Data.Common.DataColumnMapping("birthdate_yr", "birthdate_yr"), New System.Data.Common.DataColumnMapping("suffix", "suffix"), New System.Data.Common.DataColumnMapping("honorific", "honorific"), New System.Data.Common.DataColumnMapping("preferred_name", "preferred_name"), New System.Data.Common.DataColumnMapping("gender", "gender"), New System.Data.Common.DataColumnMapping("job_title", "job_title"), New System.Data.Common.DataColumnMapping("preferred_language_code", "preferred_language_code"), New System.Data.Common.DataColumnMapping("organization", "organization"), New System.Data.Common.DataColumnMapping("system_use_type", "system_use_type"), New System.Data.Common.DataColumnMapping("party_name", "party_name"), New System.Data.Common.DataColumnMapping("aggregate_site_id", "aggregate_site_id"), New System.Data.Common.DataColumnMapping("alt_id", "alt_id"), New System.Data.Common.DataColumnMapping("visibility", "visibility"), New System.Data.Common.DataColumnMapping("preferred_locator", "preferred_locator"), New System.Data.Common.DataColumnMapping("deleted", "deleted"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("IDNumber", "IDNumber"), New System.Data.Common.DataColumnMapping("education_level", "education_level")})})
        Me.daSystemPerson.UpdateCommand = Me.SqlUpdateSysPerson
        '
        'SqlSelectSysPerson
        '
        Me.SqlSelectSysPerson.CommandText = "[procSystemPersonSelect]"
        Me.SqlSelectSysPerson.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlSelectSysPerson.Connection = Me.SqlConnection1
        Me.SqlSelectSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlSelectSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.SqlSelectSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'SqlInsertSysPerson
        '
        Me.SqlInsertSysPerson.CommandText = "[procSystemPersonCreate]"
        Me.SqlInsertSysPerson.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlInsertSysPerson.Connection = Me.SqlConnection1
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 50, "deceased"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 50, "organization"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlInsertSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
        '
        'SqlUpdateSysPerson
        '
        Me.SqlUpdateSysPerson.CommandText = "[procSystemPersonUpdate]"
        Me.SqlUpdateSysPerson.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlUpdateSysPerson.Connection = Me.SqlConnection1
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@person_type", System.Data.SqlDbType.VarChar, 50, "person_type"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_mo", System.Data.SqlDbType.TinyInt, 1, "deceased_date_mo"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased_date_yr", System.Data.SqlDbType.SmallInt, 2, "deceased_date_yr"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deceased", System.Data.SqlDbType.VarChar, 50, "deceased"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@last_name", System.Data.SqlDbType.VarChar, 50, "last_name"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@first_name", System.Data.SqlDbType.VarChar, 50, "first_name"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@middle_names", System.Data.SqlDbType.VarChar, 50, "middle_names"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@national_id", System.Data.SqlDbType.VarChar, 50, "national_id"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_dy", System.Data.SqlDbType.TinyInt, 1, "birthdate_dy"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_mo", System.Data.SqlDbType.TinyInt, 1, "birthdate_mo"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@birthdate_yr", System.Data.SqlDbType.SmallInt, 2, "birthdate_yr"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@suffix", System.Data.SqlDbType.VarChar, 50, "suffix"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@honorific", System.Data.SqlDbType.VarChar, 50, "honorific"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_name", System.Data.SqlDbType.VarChar, 50, "preferred_name"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@gender", System.Data.SqlDbType.VarChar, 50, "gender"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@job_title", System.Data.SqlDbType.VarChar, 50, "job_title"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_language_code", System.Data.SqlDbType.VarChar, 50, "preferred_language_code"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@organization", System.Data.SqlDbType.VarChar, 50, "organization"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@system_use_type", System.Data.SqlDbType.VarChar, 50, "system_use_type"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_name", System.Data.SqlDbType.VarChar, 50, "party_name"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@aggregate_site_id", System.Data.SqlDbType.UniqueIdentifier, 16, "aggregate_site_id"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@alt_id", System.Data.SqlDbType.VarChar, 50, "alt_id"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@visibility", System.Data.SqlDbType.SmallInt, 2, "visibility"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@preferred_locator", System.Data.SqlDbType.UniqueIdentifier, 16, "preferred_locator"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@deleted", System.Data.SqlDbType.VarChar, 50, "deleted"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IDNumber", System.Data.SqlDbType.VarChar, 50, "IDNumber"))
        Me.SqlUpdateSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@education_level", System.Data.SqlDbType.UniqueIdentifier, 16, "education_level"))
        '
        'SqlDeleteSysPerson
        '
        Me.SqlDeleteSysPerson.CommandText = "[procSystemPersonDelete]"
        Me.SqlDeleteSysPerson.CommandType = System.Data.CommandType.StoredProcedure
        Me.SqlDeleteSysPerson.Connection = Me.SqlConnection1
        Me.SqlDeleteSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlDeleteSysPerson.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daTSHR
        '
        Me.daTSHR.DeleteCommand = Me.cmdDeleteTSHR
        Me.daTSHR.InsertCommand = Me.cmdCreateTSHR
        Me.daTSHR.SelectCommand = Me.cmdSelectTSHR
        Me.daTSHR.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Tracking_Status_History_Record", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("entered_datetime", "entered_datetime"), New System.Data.Common.DataColumnMapping("exited_datetime", "exited_datetime"), New System.Data.Common.DataColumnMapping("reason", "reason"), New System.Data.Common.DataColumnMapping("from_tstatus", "from_tstatus"), New System.Data.Common.DataColumnMapping("to_tstatus", "to_tstatus"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("during_state", "during_state"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey")})})
        Me.daTSHR.UpdateCommand = Me.cmdUpdateTSHR
        '
        'cmdSelectTSHR
        '
        Me.cmdSelectTSHR.CommandText = "[procTrackingStatusHistoryRecordSelect]"
        Me.cmdSelectTSHR.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdSelectTSHR.Connection = Me.SqlConnection1
        Me.cmdSelectTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdSelectTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdSelectTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdSelectTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdCreateTSHR
        '
        Me.cmdCreateTSHR.CommandText = "[procTrackingStatusHistoryRecordCreate]"
        Me.cmdCreateTSHR.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCreateTSHR.Connection = Me.SqlConnection1
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_tstatus", System.Data.SqlDbType.VarChar, 50, "from_tstatus"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_tstatus", System.Data.SqlDbType.VarChar, 50, "to_tstatus"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@during_state", System.Data.SqlDbType.VarChar, 50, "during_state"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdCreateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'cmdUpdateTSHR
        '
        Me.cmdUpdateTSHR.CommandText = "[procTrackingStatusHistoryRecordUpdate]"
        Me.cmdUpdateTSHR.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdUpdateTSHR.Connection = Me.SqlConnection1
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@entered_datetime", System.Data.SqlDbType.DateTime, 8, "entered_datetime"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exited_datetime", System.Data.SqlDbType.DateTime, 8, "exited_datetime"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@reason", System.Data.SqlDbType.VarChar, 50, "reason"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@from_tstatus", System.Data.SqlDbType.VarChar, 50, "from_tstatus"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@to_tstatus", System.Data.SqlDbType.VarChar, 50, "to_tstatus"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@during_state", System.Data.SqlDbType.VarChar, 50, "during_state"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdUpdateTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        '
        'cmdDeleteTSHR
        '
        Me.cmdDeleteTSHR.CommandText = "[procTrackingStatusHistoryRecordDelete]"
        Me.cmdDeleteTSHR.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdDeleteTSHR.Connection = Me.SqlConnection1
        Me.cmdDeleteTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdDeleteTSHR.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daMCR
        '
        Me.daMCR.DeleteCommand = Me.cmdMCRDelete
        Me.daMCR.InsertCommand = Me.cmdMCRInsert
        Me.daMCR.SelectCommand = Me.cmdMCRSelect
        Me.daMCR.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Most_Conclusive_Result", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("for_stage_code", "for_stage_code"), New System.Data.Common.DataColumnMapping("is_computed", "is_computed"), New System.Data.Common.DataColumnMapping("test_id", "test_id"), New System.Data.Common.DataColumnMapping("for_ear", "for_ear"), New System.Data.Common.DataColumnMapping("date_determined_on", "date_determined_on"), New System.Data.Common.DataColumnMapping("used_method_id", "used_method_id"), New System.Data.Common.DataColumnMapping("date_obsoleted", "date_obsoleted"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        Me.daMCR.UpdateCommand = Me.cmdMCRModify
        '
        'cmdMCRSelect
        '
        Me.cmdMCRSelect.CommandText = "[procMostConclusiveResultSelect]"
        Me.cmdMCRSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMCRSelect.Connection = Me.SqlConnection1
        Me.cmdMCRSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMCRSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdMCRSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMCRSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdMCRInsert
        '
        Me.cmdMCRInsert.CommandText = "[procMostConclusiveResultCreate]"
        Me.cmdMCRInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMCRInsert.Connection = Me.SqlConnection1
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_stage_code", System.Data.SqlDbType.VarChar, 50, "for_stage_code"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_computed", System.Data.SqlDbType.VarChar, 50, "is_computed"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_ear", System.Data.SqlDbType.VarChar, 50, "for_ear"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_determined_on", System.Data.SqlDbType.DateTime, 8, "date_determined_on"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_method_id", System.Data.SqlDbType.VarChar, 50, "used_method_id"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdMCRInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'cmdMCRModify
        '
        Me.cmdMCRModify.CommandText = "[procMostConclusiveResultUpdate]"
        Me.cmdMCRModify.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMCRModify.Connection = Me.SqlConnection1
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_stage_code", System.Data.SqlDbType.VarChar, 50, "for_stage_code"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@is_computed", System.Data.SqlDbType.VarChar, 50, "is_computed"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@for_ear", System.Data.SqlDbType.VarChar, 50, "for_ear"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_determined_on", System.Data.SqlDbType.DateTime, 8, "date_determined_on"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@used_method_id", System.Data.SqlDbType.VarChar, 50, "used_method_id"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_obsoleted", System.Data.SqlDbType.DateTime, 8, "date_obsoleted"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdMCRModify.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        '
        'cmdMCRDelete
        '
        Me.cmdMCRDelete.CommandText = "[procMostConclusiveResultDelete]"
        Me.cmdMCRDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMCRDelete.Connection = Me.SqlConnection1
        Me.cmdMCRDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMCRDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daChangeLog
        '
        Me.daChangeLog.DeleteCommand = Me.cmdCLDelete
        Me.daChangeLog.InsertCommand = Me.cmdCLInsert
        Me.daChangeLog.SelectCommand = Me.cmdCLSelect
        Me.daChangeLog.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Change_log", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("change_field", "change_field"), New System.Data.Common.DataColumnMapping("original_value", "original_value"), New System.Data.Common.DataColumnMapping("new_value", "new_value"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("orig_change_datetime", "orig_change_datetime"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("merge_view_id", "merge_view_id"), New System.Data.Common.DataColumnMapping("orig_change_user", "orig_change_user"), New System.Data.Common.DataColumnMapping("test_id", "test_id")})})
        Me.daChangeLog.UpdateCommand = Me.cmdCLUpdate
        '
        'cmdCLSelect
        '
        Me.cmdCLSelect.CommandText = "[procChangelogSelect]"
        Me.cmdCLSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCLSelect.Connection = Me.SqlConnection1
        Me.cmdCLSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCLSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdCLSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdCLSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdCLInsert
        '
        Me.cmdCLInsert.CommandText = "[procChangelogCreate]"
        Me.cmdCLInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCLInsert.Connection = Me.SqlConnection1
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_field", System.Data.SqlDbType.VarChar, 50, "change_field"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@original_value", System.Data.SqlDbType.VarChar, 50, "original_value"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@new_value", System.Data.SqlDbType.VarChar, 50, "new_value"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@orig_change_datetime", System.Data.SqlDbType.DateTime, 8, "orig_change_datetime"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_view_id", System.Data.SqlDbType.Int, 4, "merge_view_id"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@orig_change_user", System.Data.SqlDbType.VarChar, 50, "orig_change_user"))
        Me.cmdCLInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        '
        'cmdCLUpdate
        '
        Me.cmdCLUpdate.CommandText = "[procChangelogUpdate]"
        Me.cmdCLUpdate.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCLUpdate.Connection = Me.SqlConnection1
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, "party_id"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_field", System.Data.SqlDbType.VarChar, 50, "change_field"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@original_value", System.Data.SqlDbType.VarChar, 50, "original_value"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@new_value", System.Data.SqlDbType.VarChar, 50, "new_value"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@orig_change_datetime", System.Data.SqlDbType.DateTime, 8, "orig_change_datetime"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_view_id", System.Data.SqlDbType.Int, 4, "merge_view_id"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@orig_change_user", System.Data.SqlDbType.VarChar, 50, "orig_change_user"))
        Me.cmdCLUpdate.Parameters.Add(New System.Data.SqlClient.SqlParameter("@test_id", System.Data.SqlDbType.UniqueIdentifier, 16, "test_id"))
        '
        'cmdCLDelete
        '
        Me.cmdCLDelete.CommandText = "[procChangelogDelete]"
        Me.cmdCLDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCLDelete.Connection = Me.SqlConnection1
        Me.cmdCLDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCLDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPK2F
        '
        Me.daPK2F.DeleteCommand = Me.cmdPK2FDelete
        Me.daPK2F.SelectCommand = Me.cmdPK2FSelect
        Me.daPK2F.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Party_Known_To_Facility", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("party_id", "party_id"), New System.Data.Common.DataColumnMapping("facility_id", "facility_id"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status")})})
        '
        'cmdPK2FSelect
        '
        Me.cmdPK2FSelect.CommandText = "[procPartyKnownToFacilitySelect]"
        Me.cmdPK2FSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPK2FSelect.Connection = Me.SqlConnection1
        Me.cmdPK2FSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdPK2FSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdPK2FSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdPK2FSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdPK2FDelete
        '
        Me.cmdPK2FDelete.CommandText = "[procPartyKnownToFacilityDelete]"
        Me.cmdPK2FDelete.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdPK2FDelete.Connection = Me.SqlConnection1
        Me.cmdPK2FDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdPK2FDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@party_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "party_id", System.Data.DataRowVersion.Original, Nothing))
        Me.cmdPK2FDelete.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "facility_id", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEnroll
        '
        Me.daEnroll.InsertCommand = Me.cmdEnrInsert
        Me.daEnroll.SelectCommand = Me.cmdEnrSelect
        Me.daEnroll.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Enrollment", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("id", "id"), New System.Data.Common.DataColumnMapping("baby_id", "baby_id"), New System.Data.Common.DataColumnMapping("with_party_id", "with_party_id"), New System.Data.Common.DataColumnMapping("date_enrolled", "date_enrolled"), New System.Data.Common.DataColumnMapping("service", "service"), New System.Data.Common.DataColumnMapping("activities", "activities"), New System.Data.Common.DataColumnMapping("status", "status"), New System.Data.Common.DataColumnMapping("status_date", "status_date"), New System.Data.Common.DataColumnMapping("change_datetime", "change_datetime"), New System.Data.Common.DataColumnMapping("change_user_id", "change_user_id"), New System.Data.Common.DataColumnMapping("merge_status", "merge_status"), New System.Data.Common.DataColumnMapping("ht35_pkey", "ht35_pkey"), New System.Data.Common.DataColumnMapping("private_fund", "private_fund")})})
        Me.daEnroll.UpdateCommand = Me.cmdEnrMod
        '
        'cmdEnrSelect
        '
        Me.cmdEnrSelect.CommandText = "[procEnrollmentSelect]"
        Me.cmdEnrSelect.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEnrSelect.Connection = Me.SqlConnection1
        Me.cmdEnrSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEnrSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdEnrSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdEnrSelect.Parameters.Add(New System.Data.SqlClient.SqlParameter("@object_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        '
        'cmdEnrInsert
        '
        Me.cmdEnrInsert.CommandText = "[procEnrollmentCreate]"
        Me.cmdEnrInsert.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEnrInsert.Connection = Me.SqlConnection1
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@with_party_id", System.Data.SqlDbType.VarChar, 50, "with_party_id"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_enrolled", System.Data.SqlDbType.DateTime, 8, "date_enrolled"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@service", System.Data.SqlDbType.VarChar, 50, "service"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@activities", System.Data.SqlDbType.VarChar, 50, "activities"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.VarChar, 50, "status"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_date", System.Data.SqlDbType.DateTime, 8, "status_date"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.cmdEnrInsert.Parameters.Add(New System.Data.SqlClient.SqlParameter("@private_fund", System.Data.SqlDbType.VarChar, 50, "private_fund"))
        '
        'cmdEnrMod
        '
        Me.cmdEnrMod.CommandText = "[procEnrollmentUpdate]"
        Me.cmdEnrMod.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdEnrMod.Connection = Me.SqlConnection1
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@id", System.Data.SqlDbType.UniqueIdentifier, 16, "id"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@baby_id", System.Data.SqlDbType.UniqueIdentifier, 16, "baby_id"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@with_party_id", System.Data.SqlDbType.VarChar, 50, "with_party_id"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@date_enrolled", System.Data.SqlDbType.DateTime, 8, "date_enrolled"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@service", System.Data.SqlDbType.VarChar, 50, "service"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@activities", System.Data.SqlDbType.VarChar, 50, "activities"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status", System.Data.SqlDbType.VarChar, 50, "status"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@status_date", System.Data.SqlDbType.DateTime, 8, "status_date"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_datetime", System.Data.SqlDbType.DateTime, 8, "change_datetime"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@change_user_id", System.Data.SqlDbType.NVarChar, 30, "change_user_id"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1, "merge_status"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ht35_pkey", System.Data.SqlDbType.Int, 4, "ht35_pkey"))
        Me.cmdEnrMod.Parameters.Add(New System.Data.SqlClient.SqlParameter("@private_fund", System.Data.SqlDbType.VarChar, 50, "private_fund"))
        '
        'cmdGetNextGuid
        '
        Me.cmdGetNextGuid.CommandText = "[procGetNextGuid]"
        Me.cmdGetNextGuid.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdGetNextGuid.Connection = Me.SqlConnection1
        Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdGetNextGuid.Parameters.Add(New System.Data.SqlClient.SqlParameter("@NextID", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Output, True, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'cmdMSCascade
        '
        Me.cmdMSCascade.CommandText = "[procCascadeUpMergeStatusForView]"
        Me.cmdMSCascade.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdMSCascade.Connection = Me.SqlConnection1
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@childkey", System.Data.SqlDbType.VarChar, 100))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@facility_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@child_view_id", System.Data.SqlDbType.Int, 4))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_status", System.Data.SqlDbType.TinyInt, 1))
        Me.cmdMSCascade.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ListOfPrevMS", System.Data.SqlDbType.VarChar, 100))
        '
        'cmdCheckMergeDependency
        '
        Me.cmdCheckMergeDependency.CommandText = "[procCheckMergeDependency]"
        Me.cmdCheckMergeDependency.CommandType = System.Data.CommandType.StoredProcedure
        Me.cmdCheckMergeDependency.Connection = Me.SqlConnection1
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@view_id", System.Data.SqlDbType.Int, 4))
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@merge_level", System.Data.SqlDbType.Int, 4))
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@batch_id", System.Data.SqlDbType.UniqueIdentifier, 16))
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@exclude_self_cond", System.Data.SqlDbType.VarChar, 1000))
        Me.cmdCheckMergeDependency.Parameters.Add(New System.Data.SqlClient.SqlParameter("@res", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.InputOutput, True, CType(10, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, Nothing))
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = cnn
        '
        'Add Adapters to Global Collection
        '
        Me.AddAdapterToAccessor("Match_Candidate", Me.daMergeCandidate, False)
        Me.AddAdapterToAccessor("Address", Me.daAddress)
        Me.AddAdapterToAccessor("Alias", Me.daAlias)
        Me.AddAdapterToAccessor("Amplification", Me.daAmplification)
        Me.AddAdapterToAccessor("Audiogram", Me.daAudiograms)
        Me.AddAdapterToAccessor("Baby", Me.daBaby)
        Me.AddAdapterToAccessor("Contact_Role", Me.daContactRole)
        Me.AddAdapterToAccessor("E_mail", Me.daEmail)
        Me.AddAdapterToAccessor("Event", Me.daEvent)
        Me.AddAdapterToAccessor("Facility", Me.daFacility)
        Me.AddAdapterToAccessor("Frequency_Measurement", Me.daFreqMeas)
        Me.AddAdapterToAccessor("Hearing_Disposition", Me.daHearingDisp)
        Me.AddAdapterToAccessor("Insurance_Policy", Me.daInsurance)
        Me.AddAdapterToAccessor("Letter_Copy", Me.daLetterCopy)
        Me.AddAdapterToAccessor("Party", Me.daParty)
        Me.AddAdapterToAccessor("Person_Assigned_Medical_ID", Me.daMedID)
        Me.AddAdapterToAccessor("Person_Has_Ethnicity", Me.daEthnicity)
        Me.AddAdapterToAccessor("Person_Has_Race", Me.daPersonRace)
        Me.AddAdapterToAccessor("Person_Reads_Language", Me.daReadsLang)
        Me.AddAdapterToAccessor("Person", Me.daPerson)
        Me.AddAdapterToAccessor("Phone_Number", Me.daPhone)
        Me.AddAdapterToAccessor("Property", Me.daProperty)
        Me.AddAdapterToAccessor("Recommended_Action", Me.daRecAction)
        Me.AddAdapterToAccessor("Risk_Indicator_Result", Me.daRiskResult)
        Me.AddAdapterToAccessor("Risk_Indicators", Me.daRisks)
        Me.AddAdapterToAccessor("State_History_Record", Me.dastateHistory)
        Me.AddAdapterToAccessor("Test", Me.daTests)
        Me.AddAdapterToAccessor("Transfer", Me.daTransfer)
        Me.AddAdapterToAccessor("Contact_Role_Type", Me.daContactType)
        Me.AddAdapterToAccessor("Insurance_Type", Me.daInsuranceType)
        Me.AddAdapterToAccessor("Nursery_Level", Me.daNurseryType)
        Me.AddAdapterToAccessor("Object_Property_Name", Me.daObjPropName)
        Me.AddAdapterToAccessor("Race", Me.daRaces)
        Me.AddAdapterToAccessor("World_Language", Me.daLanguage)
        Me.AddAdapterToAccessor("System_Person", Me.daSystemPerson)
        Me.AddAdapterToAccessor("Tracking_Status_History_Record", Me.daTSHR)
        Me.AddAdapterToAccessor("Most_Conclusive_Result", Me.daMCR)
        Me.AddAdapterToAccessor("Change_log", Me.daChangeLog)
        Me.AddAdapterToAccessor("Party_Known_To_Facility", Me.daPK2F)
        Me.AddAdapterToAccessor("Enrollment", Me.daEnroll)
    End Sub

End Class
End Namespace
