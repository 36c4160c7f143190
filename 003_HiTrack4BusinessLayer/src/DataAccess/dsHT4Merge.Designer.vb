Namespace DataAccess
<Serializable(),  _
 System.ComponentModel.DesignerCategory("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProvider("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRoot("dsHT4Merge"),  _
 System.ComponentModel.Design.HelpKeyword("vs.data.DataSet")>  _
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Private tableAddress As AddressDataTable
    
    Private tableAlias As AliasDataTable
    
    Private tableAmplification As AmplificationDataTable
    
    Private tableAudiogram As AudiogramDataTable
    
    Private tableBaby As BabyDataTable
    
    Private tableContact_Role As Contact_RoleDataTable
    
    Private tableE_mail As E_mailDataTable
    
    Private tableEvent As EventDataTable
    
    Private tableFacility As FacilityDataTable
    
    Private tableHearing_Disposition As Hearing_DispositionDataTable
    
    Private tableInsurance_Policy As Insurance_PolicyDataTable
    
    Private tableLetter_Copy As Letter_CopyDataTable
    
    Private tableParty As PartyDataTable
    
    Private tablePerson_Assigned_Medical_ID As Person_Assigned_Medical_IDDataTable
    
    Private tablePerson_Has_Ethnicity As Person_Has_EthnicityDataTable
    
    Private tablePerson_Has_Race As Person_Has_RaceDataTable
    
    Private tablePerson_Reads_Language As Person_Reads_LanguageDataTable
    
    Private tablePerson As PersonDataTable
    
    Private tableSystem_Person As System_PersonDataTable
    
    Private tablePhone_Number As Phone_NumberDataTable
    
    Private tableProperty As PropertyDataTable
    
    Private tableRecommended_Action As Recommended_ActionDataTable
    
    Private tableRisk_Indicator_Result As Risk_Indicator_ResultDataTable
    
    Private tableRisk_Indicators As Risk_IndicatorsDataTable
    
    Private tableState_History_Record As State_History_RecordDataTable
    
    Private tableTest As TestDataTable
    
    Private tableTransfer As TransferDataTable
    
    Private tableFrequency_Measurement As Frequency_MeasurementDataTable
    
    Private tableMatch_Candidate As Match_CandidateDataTable
    
    Private tableMost_Conclusive_Result As Most_Conclusive_ResultDataTable
    
    Private tableChange_log As Change_logDataTable
    
    Private tableEnrollment As EnrollmentDataTable
    
    Private tableParty_Known_To_Facility As Party_Known_To_FacilityDataTable
    
    Private tableContact_Role_Type As Contact_Role_TypeDataTable
    
    Private tableInsurance_Type As Insurance_TypeDataTable
    
    Private tableNursery_Level As Nursery_LevelDataTable
    
    Private tableObject_Property_Name As Object_Property_NameDataTable
    
    Private tableRace As RaceDataTable
    
    Private tableEthnicity As EthnicityDataTable
    
    Private tableWorld_Language As World_LanguageDataTable
    
    Private tableTracking_Status_History_Record As Tracking_Status_History_RecordDataTable
    
    Private tableBaby_Classification As Baby_ClassificationDataTable
    
    Private tableExporting_Facility As Exporting_FacilityDataTable
    
    Private relationBabyAmplification As DataRelation
    
    Private relationBabyEvent As DataRelation
    
    Private relationBabyHearing_Disposition As DataRelation
    
    Private relationBabyInsurance_Policy As DataRelation
    
    Private relationBabyLetter_Copy As DataRelation
    
    Private relationBabyRecommended_Action As DataRelation
    
    Private relationBabyRisk_Indicators As DataRelation
    
    Private relationBabyTransfer As DataRelation
    
    Private relationTestFrequency_Measurement As DataRelation
    
    Private relationBabyMCR As DataRelation
    
    Private relationBabyEnrollment As DataRelation
    
    Private relationFK_Baby_Baby_Classification As DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Address")) Is Nothing) Then
                MyBase.Tables.Add(New AddressDataTable(ds.Tables("Address")))
            End If
            If (Not (ds.Tables("Alias")) Is Nothing) Then
                MyBase.Tables.Add(New AliasDataTable(ds.Tables("Alias")))
            End If
            If (Not (ds.Tables("Amplification")) Is Nothing) Then
                MyBase.Tables.Add(New AmplificationDataTable(ds.Tables("Amplification")))
            End If
            If (Not (ds.Tables("Audiogram")) Is Nothing) Then
                MyBase.Tables.Add(New AudiogramDataTable(ds.Tables("Audiogram")))
            End If
            If (Not (ds.Tables("Baby")) Is Nothing) Then
                MyBase.Tables.Add(New BabyDataTable(ds.Tables("Baby")))
            End If
            If (Not (ds.Tables("Contact_Role")) Is Nothing) Then
                MyBase.Tables.Add(New Contact_RoleDataTable(ds.Tables("Contact_Role")))
            End If
            If (Not (ds.Tables("E_mail")) Is Nothing) Then
                MyBase.Tables.Add(New E_mailDataTable(ds.Tables("E_mail")))
            End If
            If (Not (ds.Tables("Event")) Is Nothing) Then
                MyBase.Tables.Add(New EventDataTable(ds.Tables("Event")))
            End If
            If (Not (ds.Tables("Facility")) Is Nothing) Then
                MyBase.Tables.Add(New FacilityDataTable(ds.Tables("Facility")))
            End If
            If (Not (ds.Tables("Hearing_Disposition")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_DispositionDataTable(ds.Tables("Hearing_Disposition")))
            End If
            If (Not (ds.Tables("Insurance_Policy")) Is Nothing) Then
                MyBase.Tables.Add(New Insurance_PolicyDataTable(ds.Tables("Insurance_Policy")))
            End If
            If (Not (ds.Tables("Letter_Copy")) Is Nothing) Then
                MyBase.Tables.Add(New Letter_CopyDataTable(ds.Tables("Letter_Copy")))
            End If
            If (Not (ds.Tables("Party")) Is Nothing) Then
                MyBase.Tables.Add(New PartyDataTable(ds.Tables("Party")))
            End If
            If (Not (ds.Tables("Person_Assigned_Medical_ID")) Is Nothing) Then
                MyBase.Tables.Add(New Person_Assigned_Medical_IDDataTable(ds.Tables("Person_Assigned_Medical_ID")))
            End If
            If (Not (ds.Tables("Person_Has_Ethnicity")) Is Nothing) Then
                MyBase.Tables.Add(New Person_Has_EthnicityDataTable(ds.Tables("Person_Has_Ethnicity")))
            End If
            If (Not (ds.Tables("Person_Has_Race")) Is Nothing) Then
                MyBase.Tables.Add(New Person_Has_RaceDataTable(ds.Tables("Person_Has_Race")))
            End If
            If (Not (ds.Tables("Person_Reads_Language")) Is Nothing) Then
                MyBase.Tables.Add(New Person_Reads_LanguageDataTable(ds.Tables("Person_Reads_Language")))
            End If
            If (Not (ds.Tables("Person")) Is Nothing) Then
                MyBase.Tables.Add(New PersonDataTable(ds.Tables("Person")))
            End If
            If (Not (ds.Tables("System_Person")) Is Nothing) Then
                MyBase.Tables.Add(New System_PersonDataTable(ds.Tables("System_Person")))
            End If
            If (Not (ds.Tables("Phone_Number")) Is Nothing) Then
                MyBase.Tables.Add(New Phone_NumberDataTable(ds.Tables("Phone_Number")))
            End If
            If (Not (ds.Tables("Property")) Is Nothing) Then
                MyBase.Tables.Add(New PropertyDataTable(ds.Tables("Property")))
            End If
            If (Not (ds.Tables("Recommended_Action")) Is Nothing) Then
                MyBase.Tables.Add(New Recommended_ActionDataTable(ds.Tables("Recommended_Action")))
            End If
            If (Not (ds.Tables("Risk_Indicator_Result")) Is Nothing) Then
                MyBase.Tables.Add(New Risk_Indicator_ResultDataTable(ds.Tables("Risk_Indicator_Result")))
            End If
            If (Not (ds.Tables("Risk_Indicators")) Is Nothing) Then
                MyBase.Tables.Add(New Risk_IndicatorsDataTable(ds.Tables("Risk_Indicators")))
            End If
            If (Not (ds.Tables("State_History_Record")) Is Nothing) Then
                MyBase.Tables.Add(New State_History_RecordDataTable(ds.Tables("State_History_Record")))
            End If
            If (Not (ds.Tables("Test")) Is Nothing) Then
                MyBase.Tables.Add(New TestDataTable(ds.Tables("Test")))
            End If
            If (Not (ds.Tables("Transfer")) Is Nothing) Then
                MyBase.Tables.Add(New TransferDataTable(ds.Tables("Transfer")))
            End If
            If (Not (ds.Tables("Frequency_Measurement")) Is Nothing) Then
                MyBase.Tables.Add(New Frequency_MeasurementDataTable(ds.Tables("Frequency_Measurement")))
            End If
            If (Not (ds.Tables("Match_Candidate")) Is Nothing) Then
                MyBase.Tables.Add(New Match_CandidateDataTable(ds.Tables("Match_Candidate")))
            End If
            If (Not (ds.Tables("Most_Conclusive_Result")) Is Nothing) Then
                MyBase.Tables.Add(New Most_Conclusive_ResultDataTable(ds.Tables("Most_Conclusive_Result")))
            End If
            If (Not (ds.Tables("Change_log")) Is Nothing) Then
                MyBase.Tables.Add(New Change_logDataTable(ds.Tables("Change_log")))
            End If
            If (Not (ds.Tables("Enrollment")) Is Nothing) Then
                MyBase.Tables.Add(New EnrollmentDataTable(ds.Tables("Enrollment")))
            End If
            If (Not (ds.Tables("Party_Known_To_Facility")) Is Nothing) Then
                MyBase.Tables.Add(New Party_Known_To_FacilityDataTable(ds.Tables("Party_Known_To_Facility")))
            End If
            If (Not (ds.Tables("Contact_Role_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Contact_Role_TypeDataTable(ds.Tables("Contact_Role_Type")))
            End If
            If (Not (ds.Tables("Insurance_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Insurance_TypeDataTable(ds.Tables("Insurance_Type")))
            End If
            If (Not (ds.Tables("Nursery_Level")) Is Nothing) Then
                MyBase.Tables.Add(New Nursery_LevelDataTable(ds.Tables("Nursery_Level")))
            End If
            If (Not (ds.Tables("Object_Property_Name")) Is Nothing) Then
                MyBase.Tables.Add(New Object_Property_NameDataTable(ds.Tables("Object_Property_Name")))
            End If
            If (Not (ds.Tables("Race")) Is Nothing) Then
                MyBase.Tables.Add(New RaceDataTable(ds.Tables("Race")))
            End If
            If (Not (ds.Tables("Ethnicity")) Is Nothing) Then
                MyBase.Tables.Add(New EthnicityDataTable(ds.Tables("Ethnicity")))
            End If
            If (Not (ds.Tables("World_Language")) Is Nothing) Then
                MyBase.Tables.Add(New World_LanguageDataTable(ds.Tables("World_Language")))
            End If
            If (Not (ds.Tables("Tracking_Status_History_Record")) Is Nothing) Then
                MyBase.Tables.Add(New Tracking_Status_History_RecordDataTable(ds.Tables("Tracking_Status_History_Record")))
            End If
            If (Not (ds.Tables("Baby_Classification")) Is Nothing) Then
                MyBase.Tables.Add(New Baby_ClassificationDataTable(ds.Tables("Baby_Classification")))
            End If
            If (Not (ds.Tables("Exporting_Facility")) Is Nothing) Then
                MyBase.Tables.Add(New Exporting_FacilityDataTable(ds.Tables("Exporting_Facility")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Address() As AddressDataTable
        Get
            Return Me.tableAddress
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _Alias() As AliasDataTable
        Get
            Return Me.tableAlias
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Amplification() As AmplificationDataTable
        Get
            Return Me.tableAmplification
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Audiogram() As AudiogramDataTable
        Get
            Return Me.tableAudiogram
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baby() As BabyDataTable
        Get
            Return Me.tableBaby
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contact_Role() As Contact_RoleDataTable
        Get
            Return Me.tableContact_Role
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property E_mail() As E_mailDataTable
        Get
            Return Me.tableE_mail
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _Event() As EventDataTable
        Get
            Return Me.tableEvent
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Facility() As FacilityDataTable
        Get
            Return Me.tableFacility
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Hearing_Disposition() As Hearing_DispositionDataTable
        Get
            Return Me.tableHearing_Disposition
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Insurance_Policy() As Insurance_PolicyDataTable
        Get
            Return Me.tableInsurance_Policy
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Letter_Copy() As Letter_CopyDataTable
        Get
            Return Me.tableLetter_Copy
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Party() As PartyDataTable
        Get
            Return Me.tableParty
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person_Assigned_Medical_ID() As Person_Assigned_Medical_IDDataTable
        Get
            Return Me.tablePerson_Assigned_Medical_ID
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person_Has_Ethnicity() As Person_Has_EthnicityDataTable
        Get
            Return Me.tablePerson_Has_Ethnicity
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person_Has_Race() As Person_Has_RaceDataTable
        Get
            Return Me.tablePerson_Has_Race
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person_Reads_Language() As Person_Reads_LanguageDataTable
        Get
            Return Me.tablePerson_Reads_Language
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Person() As PersonDataTable
        Get
            Return Me.tablePerson
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property System_Person() As System_PersonDataTable
        Get
            Return Me.tableSystem_Person
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Phone_Number() As Phone_NumberDataTable
        Get
            Return Me.tablePhone_Number
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _Property() As PropertyDataTable
        Get
            Return Me.tableProperty
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Recommended_Action() As Recommended_ActionDataTable
        Get
            Return Me.tableRecommended_Action
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Risk_Indicator_Result() As Risk_Indicator_ResultDataTable
        Get
            Return Me.tableRisk_Indicator_Result
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Risk_Indicators() As Risk_IndicatorsDataTable
        Get
            Return Me.tableRisk_Indicators
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property State_History_Record() As State_History_RecordDataTable
        Get
            Return Me.tableState_History_Record
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Test() As TestDataTable
        Get
            Return Me.tableTest
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Transfer() As TransferDataTable
        Get
            Return Me.tableTransfer
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Frequency_Measurement() As Frequency_MeasurementDataTable
        Get
            Return Me.tableFrequency_Measurement
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Match_Candidate() As Match_CandidateDataTable
        Get
            Return Me.tableMatch_Candidate
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Most_Conclusive_Result() As Most_Conclusive_ResultDataTable
        Get
            Return Me.tableMost_Conclusive_Result
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Change_log() As Change_logDataTable
        Get
            Return Me.tableChange_log
        End Get
    End Property
End Class
End Namespace
