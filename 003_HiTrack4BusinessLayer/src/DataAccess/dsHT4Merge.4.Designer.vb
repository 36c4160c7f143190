Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsHT4Merge"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsHT4Merge.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAddress = New AddressDataTable()
        MyBase.Tables.Add(Me.tableAddress)
        Me.tableAlias = New AliasDataTable()
        MyBase.Tables.Add(Me.tableAlias)
        Me.tableAmplification = New AmplificationDataTable()
        MyBase.Tables.Add(Me.tableAmplification)
        Me.tableAudiogram = New AudiogramDataTable()
        MyBase.Tables.Add(Me.tableAudiogram)
        Me.tableBaby = New BabyDataTable()
        MyBase.Tables.Add(Me.tableBaby)
        Me.tableContact_Role = New Contact_RoleDataTable()
        MyBase.Tables.Add(Me.tableContact_Role)
        Me.tableE_mail = New E_mailDataTable()
        MyBase.Tables.Add(Me.tableE_mail)
        Me.tableEvent = New EventDataTable()
        MyBase.Tables.Add(Me.tableEvent)
        Me.tableFacility = New FacilityDataTable()
        MyBase.Tables.Add(Me.tableFacility)
        Me.tableHearing_Disposition = New Hearing_DispositionDataTable()
        MyBase.Tables.Add(Me.tableHearing_Disposition)
        Me.tableInsurance_Policy = New Insurance_PolicyDataTable()
        MyBase.Tables.Add(Me.tableInsurance_Policy)
        Me.tableLetter_Copy = New Letter_CopyDataTable()
        MyBase.Tables.Add(Me.tableLetter_Copy)
        Me.tableParty = New PartyDataTable()
        MyBase.Tables.Add(Me.tableParty)
        Me.tablePerson_Assigned_Medical_ID = New Person_Assigned_Medical_IDDataTable()
        MyBase.Tables.Add(Me.tablePerson_Assigned_Medical_ID)
        Me.tablePerson_Has_Ethnicity = New Person_Has_EthnicityDataTable()
        MyBase.Tables.Add(Me.tablePerson_Has_Ethnicity)
        Me.tablePerson_Has_Race = New Person_Has_RaceDataTable()
        MyBase.Tables.Add(Me.tablePerson_Has_Race)
        Me.tablePerson_Reads_Language = New Person_Reads_LanguageDataTable()
        MyBase.Tables.Add(Me.tablePerson_Reads_Language)
        Me.tablePerson = New PersonDataTable()
        MyBase.Tables.Add(Me.tablePerson)
        Me.tableSystem_Person = New System_PersonDataTable()
        MyBase.Tables.Add(Me.tableSystem_Person)
        Me.tablePhone_Number = New Phone_NumberDataTable()
        MyBase.Tables.Add(Me.tablePhone_Number)
        Me.tableProperty = New PropertyDataTable()
        MyBase.Tables.Add(Me.tableProperty)
        Me.tableRecommended_Action = New Recommended_ActionDataTable()
        MyBase.Tables.Add(Me.tableRecommended_Action)
        Me.tableRisk_Indicator_Result = New Risk_Indicator_ResultDataTable()
        MyBase.Tables.Add(Me.tableRisk_Indicator_Result)
        Me.tableRisk_Indicators = New Risk_IndicatorsDataTable()
        MyBase.Tables.Add(Me.tableRisk_Indicators)
        Me.tableState_History_Record = New State_History_RecordDataTable()
        MyBase.Tables.Add(Me.tableState_History_Record)
        Me.tableTest = New TestDataTable()
        MyBase.Tables.Add(Me.tableTest)
        Me.tableTransfer = New TransferDataTable()
        MyBase.Tables.Add(Me.tableTransfer)
        Me.tableFrequency_Measurement = New Frequency_MeasurementDataTable()
        MyBase.Tables.Add(Me.tableFrequency_Measurement)
        Me.tableMatch_Candidate = New Match_CandidateDataTable()
        MyBase.Tables.Add(Me.tableMatch_Candidate)
        Me.tableMost_Conclusive_Result = New Most_Conclusive_ResultDataTable()
        MyBase.Tables.Add(Me.tableMost_Conclusive_Result)
        Me.tableChange_log = New Change_logDataTable()
        MyBase.Tables.Add(Me.tableChange_log)
        Me.tableEnrollment = New EnrollmentDataTable()
        MyBase.Tables.Add(Me.tableEnrollment)
        Me.tableParty_Known_To_Facility = New Party_Known_To_FacilityDataTable()
        MyBase.Tables.Add(Me.tableParty_Known_To_Facility)
        Me.tableContact_Role_Type = New Contact_Role_TypeDataTable()
        MyBase.Tables.Add(Me.tableContact_Role_Type)
        Me.tableInsurance_Type = New Insurance_TypeDataTable()
        MyBase.Tables.Add(Me.tableInsurance_Type)
        Me.tableNursery_Level = New Nursery_LevelDataTable()
        MyBase.Tables.Add(Me.tableNursery_Level)
        Me.tableObject_Property_Name = New Object_Property_NameDataTable()
        MyBase.Tables.Add(Me.tableObject_Property_Name)
        Me.tableRace = New RaceDataTable()
        MyBase.Tables.Add(Me.tableRace)
        Me.tableEthnicity = New EthnicityDataTable()
        MyBase.Tables.Add(Me.tableEthnicity)
        Me.tableWorld_Language = New World_LanguageDataTable()
        MyBase.Tables.Add(Me.tableWorld_Language)
        Me.tableTracking_Status_History_Record = New Tracking_Status_History_RecordDataTable()
        MyBase.Tables.Add(Me.tableTracking_Status_History_Record)
        Me.tableBaby_Classification = New Baby_ClassificationDataTable()
        MyBase.Tables.Add(Me.tableBaby_Classification)
        Me.tableExporting_Facility = New Exporting_FacilityDataTable()
        MyBase.Tables.Add(Me.tableExporting_Facility)
        Dim fkc As System.Data.ForeignKeyConstraint
        fkc = New System.Data.ForeignKeyConstraint("BabyAmplification", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableAmplification.baby_idColumn})
        Me.tableAmplification.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyEvent", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableEvent.baby_idColumn})
        Me.tableEvent.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyHearing_Disposition", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableHearing_Disposition.baby_idColumn})
        Me.tableHearing_Disposition.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyInsurance_Policy", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableInsurance_Policy.baby_idColumn})
        Me.tableInsurance_Policy.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyLetter_Copy", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableLetter_Copy.baby_idColumn})
        Me.tableLetter_Copy.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyRecommended_Action", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableRecommended_Action.baby_idColumn})
        Me.tableRecommended_Action.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyRisk_Indicators", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableRisk_Indicators.baby_idColumn})
        Me.tableRisk_Indicators.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyTransfer", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableTransfer.baby_idColumn})
        Me.tableTransfer.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("TestFrequency_Measurement", New System.Data.DataColumn() {Me.tableTest.IDColumn}, New System.Data.DataColumn() {Me.tableFrequency_Measurement.test_idColumn})
        Me.tableFrequency_Measurement.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyMCR", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableMost_Conclusive_Result.baby_idColumn})
        Me.tableMost_Conclusive_Result.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("BabyEnrollment", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableEnrollment.baby_idColumn})
        Me.tableEnrollment.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("FK_Baby_Baby_Classification", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableBaby_Classification.baby_idColumn})
        Me.tableBaby_Classification.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.relationBabyAmplification = New System.Data.DataRelation("BabyAmplification", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableAmplification.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyAmplification)
        Me.relationBabyEvent = New System.Data.DataRelation("BabyEvent", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableEvent.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyEvent)
        Me.relationBabyHearing_Disposition = New System.Data.DataRelation("BabyHearing_Disposition", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableHearing_Disposition.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyHearing_Disposition)
        Me.relationBabyInsurance_Policy = New System.Data.DataRelation("BabyInsurance_Policy", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableInsurance_Policy.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyInsurance_Policy)
        Me.relationBabyLetter_Copy = New System.Data.DataRelation("BabyLetter_Copy", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableLetter_Copy.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyLetter_Copy)
        Me.relationBabyRecommended_Action = New System.Data.DataRelation("BabyRecommended_Action", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableRecommended_Action.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyRecommended_Action)
        Me.relationBabyRisk_Indicators = New System.Data.DataRelation("BabyRisk_Indicators", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableRisk_Indicators.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyRisk_Indicators)
        Me.relationBabyTransfer = New System.Data.DataRelation("BabyTransfer", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableTransfer.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyTransfer)
        Me.relationTestFrequency_Measurement = New System.Data.DataRelation("TestFrequency_Measurement", New System.Data.DataColumn() {Me.tableTest.IDColumn}, New System.Data.DataColumn() {Me.tableFrequency_Measurement.test_idColumn}, false)
        Me.Relations.Add(Me.relationTestFrequency_Measurement)
        Me.relationBabyMCR = New System.Data.DataRelation("BabyMCR", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableMost_Conclusive_Result.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyMCR)
        Me.relationBabyEnrollment = New System.Data.DataRelation("BabyEnrollment", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableEnrollment.baby_idColumn}, false)
        Me.Relations.Add(Me.relationBabyEnrollment)
        Me.relationFK_Baby_Baby_Classification = New System.Data.DataRelation("FK_Baby_Baby_Classification", New System.Data.DataColumn() {Me.tableBaby.idColumn}, New System.Data.DataColumn() {Me.tableBaby_Classification.baby_idColumn}, false)
        Me.Relations.Add(Me.relationFK_Baby_Baby_Classification)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAddress() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize_Alias() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAmplification() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeAudiogram() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBaby() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeContact_Role() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeE_mail() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize_Event() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeFacility() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHearing_Disposition() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeInsurance_Policy() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeLetter_Copy() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeParty() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePerson_Assigned_Medical_ID() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePerson_Has_Ethnicity() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePerson_Has_Race() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePerson_Reads_Language() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePerson() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSystem_Person() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializePhone_Number() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerialize_Property() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRecommended_Action() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRisk_Indicator_Result() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRisk_Indicators() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeState_History_Record() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTest() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTransfer() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeFrequency_Measurement() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMatch_Candidate() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeMost_Conclusive_Result() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeChange_log() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeEnrollment() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeParty_Known_To_Facility() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeContact_Role_Type() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeInsurance_Type() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeNursery_Level() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeObject_Property_Name() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeRace() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeEthnicity() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeWorld_Language() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeTracking_Status_History_Record() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeBaby_Classification() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeExporting_Facility() As Boolean
        Return false
    End Function
    
End Class
End Namespace
