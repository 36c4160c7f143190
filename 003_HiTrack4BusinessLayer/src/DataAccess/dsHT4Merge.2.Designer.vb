Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Enrollment() As EnrollmentDataTable
        Get
            Return Me.tableEnrollment
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Party_Known_To_Facility() As Party_Known_To_FacilityDataTable
        Get
            Return Me.tableParty_Known_To_Facility
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contact_Role_Type() As Contact_Role_TypeDataTable
        Get
            Return Me.tableContact_Role_Type
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Insurance_Type() As Insurance_TypeDataTable
        Get
            Return Me.tableInsurance_Type
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nursery_Level() As Nursery_LevelDataTable
        Get
            Return Me.tableNursery_Level
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Object_Property_Name() As Object_Property_NameDataTable
        Get
            Return Me.tableObject_Property_Name
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Race() As RaceDataTable
        Get
            Return Me.tableRace
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Ethnicity() As EthnicityDataTable
        Get
            Return Me.tableEthnicity
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property World_Language() As World_LanguageDataTable
        Get
            Return Me.tableWorld_Language
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tracking_Status_History_Record() As Tracking_Status_History_RecordDataTable
        Get
            Return Me.tableTracking_Status_History_Record
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baby_Classification() As Baby_ClassificationDataTable
        Get
            Return Me.tableBaby_Classification
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Exporting_Facility() As Exporting_FacilityDataTable
        Get
            Return Me.tableExporting_Facility
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsHT4Merge = CType(MyBase.Clone,dsHT4Merge)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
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
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
End Class
End Namespace
