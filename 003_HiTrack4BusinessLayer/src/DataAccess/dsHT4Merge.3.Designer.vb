Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAddress = CType(MyBase.Tables("Address"),AddressDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAddress) Is Nothing) Then
                Me.tableAddress.InitVars
            End If
        End If
        Me.tableAlias = CType(MyBase.Tables("Alias"),AliasDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAlias) Is Nothing) Then
                Me.tableAlias.InitVars
            End If
        End If
        Me.tableAmplification = CType(MyBase.Tables("Amplification"),AmplificationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAmplification) Is Nothing) Then
                Me.tableAmplification.InitVars
            End If
        End If
        Me.tableAudiogram = CType(MyBase.Tables("Audiogram"),AudiogramDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAudiogram) Is Nothing) Then
                Me.tableAudiogram.InitVars
            End If
        End If
        Me.tableBaby = CType(MyBase.Tables("Baby"),BabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaby) Is Nothing) Then
                Me.tableBaby.InitVars
            End If
        End If
        Me.tableContact_Role = CType(MyBase.Tables("Contact_Role"),Contact_RoleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContact_Role) Is Nothing) Then
                Me.tableContact_Role.InitVars
            End If
        End If
        Me.tableE_mail = CType(MyBase.Tables("E_mail"),E_mailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableE_mail) Is Nothing) Then
                Me.tableE_mail.InitVars
            End If
        End If
        Me.tableEvent = CType(MyBase.Tables("Event"),EventDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEvent) Is Nothing) Then
                Me.tableEvent.InitVars
            End If
        End If
        Me.tableFacility = CType(MyBase.Tables("Facility"),FacilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFacility) Is Nothing) Then
                Me.tableFacility.InitVars
            End If
        End If
        Me.tableHearing_Disposition = CType(MyBase.Tables("Hearing_Disposition"),Hearing_DispositionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearing_Disposition) Is Nothing) Then
                Me.tableHearing_Disposition.InitVars
            End If
        End If
        Me.tableInsurance_Policy = CType(MyBase.Tables("Insurance_Policy"),Insurance_PolicyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInsurance_Policy) Is Nothing) Then
                Me.tableInsurance_Policy.InitVars
            End If
        End If
        Me.tableLetter_Copy = CType(MyBase.Tables("Letter_Copy"),Letter_CopyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLetter_Copy) Is Nothing) Then
                Me.tableLetter_Copy.InitVars
            End If
        End If
        Me.tableParty = CType(MyBase.Tables("Party"),PartyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParty) Is Nothing) Then
                Me.tableParty.InitVars
            End If
        End If
        Me.tablePerson_Assigned_Medical_ID = CType(MyBase.Tables("Person_Assigned_Medical_ID"),Person_Assigned_Medical_IDDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson_Assigned_Medical_ID) Is Nothing) Then
                Me.tablePerson_Assigned_Medical_ID.InitVars
            End If
        End If
        Me.tablePerson_Has_Ethnicity = CType(MyBase.Tables("Person_Has_Ethnicity"),Person_Has_EthnicityDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson_Has_Ethnicity) Is Nothing) Then
                Me.tablePerson_Has_Ethnicity.InitVars
            End If
        End If
        Me.tablePerson_Has_Race = CType(MyBase.Tables("Person_Has_Race"),Person_Has_RaceDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson_Has_Race) Is Nothing) Then
                Me.tablePerson_Has_Race.InitVars
            End If
        End If
        Me.tablePerson_Reads_Language = CType(MyBase.Tables("Person_Reads_Language"),Person_Reads_LanguageDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson_Reads_Language) Is Nothing) Then
                Me.tablePerson_Reads_Language.InitVars
            End If
        End If
        Me.tablePerson = CType(MyBase.Tables("Person"),PersonDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePerson) Is Nothing) Then
                Me.tablePerson.InitVars
            End If
        End If
        Me.tableSystem_Person = CType(MyBase.Tables("System_Person"),System_PersonDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSystem_Person) Is Nothing) Then
                Me.tableSystem_Person.InitVars
            End If
        End If
        Me.tablePhone_Number = CType(MyBase.Tables("Phone_Number"),Phone_NumberDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePhone_Number) Is Nothing) Then
                Me.tablePhone_Number.InitVars
            End If
        End If
        Me.tableProperty = CType(MyBase.Tables("Property"),PropertyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableProperty) Is Nothing) Then
                Me.tableProperty.InitVars
            End If
        End If
        Me.tableRecommended_Action = CType(MyBase.Tables("Recommended_Action"),Recommended_ActionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecommended_Action) Is Nothing) Then
                Me.tableRecommended_Action.InitVars
            End If
        End If
        Me.tableRisk_Indicator_Result = CType(MyBase.Tables("Risk_Indicator_Result"),Risk_Indicator_ResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRisk_Indicator_Result) Is Nothing) Then
                Me.tableRisk_Indicator_Result.InitVars
            End If
        End If
        Me.tableRisk_Indicators = CType(MyBase.Tables("Risk_Indicators"),Risk_IndicatorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRisk_Indicators) Is Nothing) Then
                Me.tableRisk_Indicators.InitVars
            End If
        End If
        Me.tableState_History_Record = CType(MyBase.Tables("State_History_Record"),State_History_RecordDataTable)
        If (initTable = true) Then
            If (Not (Me.tableState_History_Record) Is Nothing) Then
                Me.tableState_History_Record.InitVars
            End If
        End If
        Me.tableTest = CType(MyBase.Tables("Test"),TestDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTest) Is Nothing) Then
                Me.tableTest.InitVars
            End If
        End If
        Me.tableTransfer = CType(MyBase.Tables("Transfer"),TransferDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTransfer) Is Nothing) Then
                Me.tableTransfer.InitVars
            End If
        End If
        Me.tableFrequency_Measurement = CType(MyBase.Tables("Frequency_Measurement"),Frequency_MeasurementDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFrequency_Measurement) Is Nothing) Then
                Me.tableFrequency_Measurement.InitVars
            End If
        End If
        Me.tableMatch_Candidate = CType(MyBase.Tables("Match_Candidate"),Match_CandidateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMatch_Candidate) Is Nothing) Then
                Me.tableMatch_Candidate.InitVars
            End If
        End If
        Me.tableMost_Conclusive_Result = CType(MyBase.Tables("Most_Conclusive_Result"),Most_Conclusive_ResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMost_Conclusive_Result) Is Nothing) Then
                Me.tableMost_Conclusive_Result.InitVars
            End If
        End If
        Me.tableChange_log = CType(MyBase.Tables("Change_log"),Change_logDataTable)
        If (initTable = true) Then
            If (Not (Me.tableChange_log) Is Nothing) Then
                Me.tableChange_log.InitVars
            End If
        End If
        Me.tableEnrollment = CType(MyBase.Tables("Enrollment"),EnrollmentDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEnrollment) Is Nothing) Then
                Me.tableEnrollment.InitVars
            End If
        End If
        Me.tableParty_Known_To_Facility = CType(MyBase.Tables("Party_Known_To_Facility"),Party_Known_To_FacilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableParty_Known_To_Facility) Is Nothing) Then
                Me.tableParty_Known_To_Facility.InitVars
            End If
        End If
        Me.tableContact_Role_Type = CType(MyBase.Tables("Contact_Role_Type"),Contact_Role_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableContact_Role_Type) Is Nothing) Then
                Me.tableContact_Role_Type.InitVars
            End If
        End If
        Me.tableInsurance_Type = CType(MyBase.Tables("Insurance_Type"),Insurance_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInsurance_Type) Is Nothing) Then
                Me.tableInsurance_Type.InitVars
            End If
        End If
        Me.tableNursery_Level = CType(MyBase.Tables("Nursery_Level"),Nursery_LevelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNursery_Level) Is Nothing) Then
                Me.tableNursery_Level.InitVars
            End If
        End If
        Me.tableObject_Property_Name = CType(MyBase.Tables("Object_Property_Name"),Object_Property_NameDataTable)
        If (initTable = true) Then
            If (Not (Me.tableObject_Property_Name) Is Nothing) Then
                Me.tableObject_Property_Name.InitVars
            End If
        End If
        Me.tableRace = CType(MyBase.Tables("Race"),RaceDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRace) Is Nothing) Then
                Me.tableRace.InitVars
            End If
        End If
        Me.tableEthnicity = CType(MyBase.Tables("Ethnicity"),EthnicityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEthnicity) Is Nothing) Then
                Me.tableEthnicity.InitVars
            End If
        End If
        Me.tableWorld_Language = CType(MyBase.Tables("World_Language"),World_LanguageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableWorld_Language) Is Nothing) Then
                Me.tableWorld_Language.InitVars
            End If
        End If
        Me.tableTracking_Status_History_Record = CType(MyBase.Tables("Tracking_Status_History_Record"),Tracking_Status_History_RecordDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTracking_Status_History_Record) Is Nothing) Then
                Me.tableTracking_Status_History_Record.InitVars
            End If
        End If
        Me.tableBaby_Classification = CType(MyBase.Tables("Baby_Classification"),Baby_ClassificationDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaby_Classification) Is Nothing) Then
                Me.tableBaby_Classification.InitVars
            End If
        End If
        Me.tableExporting_Facility = CType(MyBase.Tables("Exporting_Facility"),Exporting_FacilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableExporting_Facility) Is Nothing) Then
                Me.tableExporting_Facility.InitVars
            End If
        End If
        Me.relationBabyAmplification = Me.Relations("BabyAmplification")
        Me.relationBabyEvent = Me.Relations("BabyEvent")
        Me.relationBabyHearing_Disposition = Me.Relations("BabyHearing_Disposition")
        Me.relationBabyInsurance_Policy = Me.Relations("BabyInsurance_Policy")
        Me.relationBabyLetter_Copy = Me.Relations("BabyLetter_Copy")
        Me.relationBabyRecommended_Action = Me.Relations("BabyRecommended_Action")
        Me.relationBabyRisk_Indicators = Me.Relations("BabyRisk_Indicators")
        Me.relationBabyTransfer = Me.Relations("BabyTransfer")
        Me.relationTestFrequency_Measurement = Me.Relations("TestFrequency_Measurement")
        Me.relationBabyMCR = Me.Relations("BabyMCR")
        Me.relationBabyEnrollment = Me.Relations("BabyEnrollment")
        Me.relationFK_Baby_Baby_Classification = Me.Relations("FK_Baby_Baby_Classification")
    End Sub
    
End Class
End Namespace
