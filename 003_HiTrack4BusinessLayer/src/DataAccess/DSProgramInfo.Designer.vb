Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DSProgramInfo"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DSProgramInfo
    Inherits BaseDataSet

    Private tableWorld_Language As World_LanguageDataTable

    Private tableContact_Role_Type As Contact_Role_TypeDataTable

    Private tableInsurance_Type As Insurance_TypeDataTable

    Private tableRace As RaceDataTable

    Private tableTracking_Status As Tracking_StatusDataTable

    Private tableEI_PARTY As EI_PARTYDataTable

    Private tableAudiologist As AudiologistDataTable

    Private tableScreener As ScreenerDataTable

    Private tablePhysician As PhysicianDataTable

    Private tableEHDI_Stage As EHDI_StageDataTable

    Private tableTest_Type As Test_TypeDataTable

    Private tableTest_Result As Test_ResultDataTable

    Private tableObject_Property_Name As Object_Property_NameDataTable

    Private tableNursery_Level As Nursery_LevelDataTable

    Private tableFacility As FacilityDataTable

    Private tableExporting_Facility As Exporting_FacilityDataTable

    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("World_Language")) Is Nothing) Then
                MyBase.Tables.Add(New World_LanguageDataTable(ds.Tables("World_Language")))
            End If
            If (Not (ds.Tables("Contact_Role_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Contact_Role_TypeDataTable(ds.Tables("Contact_Role_Type")))
            End If
            If (Not (ds.Tables("Insurance_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Insurance_TypeDataTable(ds.Tables("Insurance_Type")))
            End If
            If (Not (ds.Tables("Race")) Is Nothing) Then
                MyBase.Tables.Add(New RaceDataTable(ds.Tables("Race")))
            End If
            If (Not (ds.Tables("Tracking_Status")) Is Nothing) Then
                MyBase.Tables.Add(New Tracking_StatusDataTable(ds.Tables("Tracking_Status")))
            End If
            If (Not (ds.Tables("EI_PARTY")) Is Nothing) Then
                MyBase.Tables.Add(New EI_PARTYDataTable(ds.Tables("EI_PARTY")))
            End If
            If (Not (ds.Tables("Audiologist")) Is Nothing) Then
                MyBase.Tables.Add(New AudiologistDataTable(ds.Tables("Audiologist")))
            End If
            If (Not (ds.Tables("Screener")) Is Nothing) Then
                MyBase.Tables.Add(New ScreenerDataTable(ds.Tables("Screener")))
            End If
            If (Not (ds.Tables("Physician")) Is Nothing) Then
                MyBase.Tables.Add(New PhysicianDataTable(ds.Tables("Physician")))
            End If
            If (Not (ds.Tables("EHDI_Stage")) Is Nothing) Then
                MyBase.Tables.Add(New EHDI_StageDataTable(ds.Tables("EHDI_Stage")))
            End If
            If (Not (ds.Tables("Test_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Test_TypeDataTable(ds.Tables("Test_Type")))
            End If
            If (Not (ds.Tables("Test_Result")) Is Nothing) Then
                MyBase.Tables.Add(New Test_ResultDataTable(ds.Tables("Test_Result")))
            End If
            If (Not (ds.Tables("Object_Property_Name")) Is Nothing) Then
                MyBase.Tables.Add(New Object_Property_NameDataTable(ds.Tables("Object_Property_Name")))
            End If
            If (Not (ds.Tables("Nursery_Level")) Is Nothing) Then
                MyBase.Tables.Add(New Nursery_LevelDataTable(ds.Tables("Nursery_Level")))
            End If
            If (Not (ds.Tables("Facility")) Is Nothing) Then
                MyBase.Tables.Add(New FacilityDataTable(ds.Tables("Facility")))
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
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property World_Language() As World_LanguageDataTable
        Get
            Return Me.tableWorld_Language
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Contact_Role_Type() As Contact_Role_TypeDataTable
        Get
            Return Me.tableContact_Role_Type
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Insurance_Type() As Insurance_TypeDataTable
        Get
            Return Me.tableInsurance_Type
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Race() As RaceDataTable
        Get
            Return Me.tableRace
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tracking_Status() As Tracking_StatusDataTable
        Get
            Return Me.tableTracking_Status
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EI_PARTY() As EI_PARTYDataTable
        Get
            Return Me.tableEI_PARTY
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Audiologist() As AudiologistDataTable
        Get
            Return Me.tableAudiologist
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Screener() As ScreenerDataTable
        Get
            Return Me.tableScreener
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Physician() As PhysicianDataTable
        Get
            Return Me.tablePhysician
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EHDI_Stage() As EHDI_StageDataTable
        Get
            Return Me.tableEHDI_Stage
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Test_Type() As Test_TypeDataTable
        Get
            Return Me.tableTest_Type
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Test_Result() As Test_ResultDataTable
        Get
            Return Me.tableTest_Result
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Object_Property_Name() As Object_Property_NameDataTable
        Get
            Return Me.tableObject_Property_Name
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nursery_Level() As Nursery_LevelDataTable
        Get
            Return Me.tableNursery_Level
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Facility() As FacilityDataTable
        Get
            Return Me.tableFacility
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(False),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Exporting_Facility() As Exporting_FacilityDataTable
        Get
            Return Me.tableExporting_Facility
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(True),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As DSProgramInfo = CType(MyBase.Clone, DSProgramInfo)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("World_Language")) Is Nothing) Then
                MyBase.Tables.Add(New World_LanguageDataTable(ds.Tables("World_Language")))
            End If
            If (Not (ds.Tables("Contact_Role_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Contact_Role_TypeDataTable(ds.Tables("Contact_Role_Type")))
            End If
            If (Not (ds.Tables("Insurance_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Insurance_TypeDataTable(ds.Tables("Insurance_Type")))
            End If
            If (Not (ds.Tables("Race")) Is Nothing) Then
                MyBase.Tables.Add(New RaceDataTable(ds.Tables("Race")))
            End If
            If (Not (ds.Tables("Tracking_Status")) Is Nothing) Then
                MyBase.Tables.Add(New Tracking_StatusDataTable(ds.Tables("Tracking_Status")))
            End If
            If (Not (ds.Tables("EI_PARTY")) Is Nothing) Then
                MyBase.Tables.Add(New EI_PARTYDataTable(ds.Tables("EI_PARTY")))
            End If
            If (Not (ds.Tables("Audiologist")) Is Nothing) Then
                MyBase.Tables.Add(New AudiologistDataTable(ds.Tables("Audiologist")))
            End If
            If (Not (ds.Tables("Screener")) Is Nothing) Then
                MyBase.Tables.Add(New ScreenerDataTable(ds.Tables("Screener")))
            End If
            If (Not (ds.Tables("Physician")) Is Nothing) Then
                MyBase.Tables.Add(New PhysicianDataTable(ds.Tables("Physician")))
            End If
            If (Not (ds.Tables("EHDI_Stage")) Is Nothing) Then
                MyBase.Tables.Add(New EHDI_StageDataTable(ds.Tables("EHDI_Stage")))
            End If
            If (Not (ds.Tables("Test_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Test_TypeDataTable(ds.Tables("Test_Type")))
            End If
            If (Not (ds.Tables("Test_Result")) Is Nothing) Then
                MyBase.Tables.Add(New Test_ResultDataTable(ds.Tables("Test_Result")))
            End If
            If (Not (ds.Tables("Object_Property_Name")) Is Nothing) Then
                MyBase.Tables.Add(New Object_Property_NameDataTable(ds.Tables("Object_Property_Name")))
            End If
            If (Not (ds.Tables("Nursery_Level")) Is Nothing) Then
                MyBase.Tables.Add(New Nursery_LevelDataTable(ds.Tables("Nursery_Level")))
            End If
            If (Not (ds.Tables("Facility")) Is Nothing) Then
                MyBase.Tables.Add(New FacilityDataTable(ds.Tables("Facility")))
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
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableWorld_Language = CType(MyBase.Tables("World_Language"), World_LanguageDataTable)
        If (initTable = True) Then
            If (Not (Me.tableWorld_Language) Is Nothing) Then
                Me.tableWorld_Language.InitVars()
            End If
        End If
        Me.tableContact_Role_Type = CType(MyBase.Tables("Contact_Role_Type"), Contact_Role_TypeDataTable)
        If (initTable = True) Then
            If (Not (Me.tableContact_Role_Type) Is Nothing) Then
                Me.tableContact_Role_Type.InitVars()
            End If
        End If
        Me.tableInsurance_Type = CType(MyBase.Tables("Insurance_Type"), Insurance_TypeDataTable)
        If (initTable = True) Then
            If (Not (Me.tableInsurance_Type) Is Nothing) Then
                Me.tableInsurance_Type.InitVars()
            End If
        End If
        Me.tableRace = CType(MyBase.Tables("Race"), RaceDataTable)
        If (initTable = True) Then
            If (Not (Me.tableRace) Is Nothing) Then
                Me.tableRace.InitVars()
            End If
        End If
        Me.tableTracking_Status = CType(MyBase.Tables("Tracking_Status"), Tracking_StatusDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTracking_Status) Is Nothing) Then
                Me.tableTracking_Status.InitVars()
            End If
        End If
        Me.tableEI_PARTY = CType(MyBase.Tables("EI_PARTY"), EI_PARTYDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEI_PARTY) Is Nothing) Then
                Me.tableEI_PARTY.InitVars()
            End If
        End If
        Me.tableAudiologist = CType(MyBase.Tables("Audiologist"), AudiologistDataTable)
        If (initTable = True) Then
            If (Not (Me.tableAudiologist) Is Nothing) Then
                Me.tableAudiologist.InitVars()
            End If
        End If
        Me.tableScreener = CType(MyBase.Tables("Screener"), ScreenerDataTable)
        If (initTable = True) Then
            If (Not (Me.tableScreener) Is Nothing) Then
                Me.tableScreener.InitVars()
            End If
        End If
        Me.tablePhysician = CType(MyBase.Tables("Physician"), PhysicianDataTable)
        If (initTable = True) Then
            If (Not (Me.tablePhysician) Is Nothing) Then
                Me.tablePhysician.InitVars()
            End If
        End If
        Me.tableEHDI_Stage = CType(MyBase.Tables("EHDI_Stage"), EHDI_StageDataTable)
        If (initTable = True) Then
            If (Not (Me.tableEHDI_Stage) Is Nothing) Then
                Me.tableEHDI_Stage.InitVars()
            End If
        End If
        Me.tableTest_Type = CType(MyBase.Tables("Test_Type"), Test_TypeDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTest_Type) Is Nothing) Then
                Me.tableTest_Type.InitVars()
            End If
        End If
        Me.tableTest_Result = CType(MyBase.Tables("Test_Result"), Test_ResultDataTable)
        If (initTable = True) Then
            If (Not (Me.tableTest_Result) Is Nothing) Then
                Me.tableTest_Result.InitVars()
            End If
        End If
        Me.tableObject_Property_Name = CType(MyBase.Tables("Object_Property_Name"), Object_Property_NameDataTable)
        If (initTable = True) Then
            If (Not (Me.tableObject_Property_Name) Is Nothing) Then
                Me.tableObject_Property_Name.InitVars()
            End If
        End If
        Me.tableNursery_Level = CType(MyBase.Tables("Nursery_Level"), Nursery_LevelDataTable)
        If (initTable = True) Then
            If (Not (Me.tableNursery_Level) Is Nothing) Then
                Me.tableNursery_Level.InitVars()
            End If
        End If
        Me.tableFacility = CType(MyBase.Tables("Facility"), FacilityDataTable)
        If (initTable = True) Then
            If (Not (Me.tableFacility) Is Nothing) Then
                Me.tableFacility.InitVars()
            End If
        End If
        Me.tableExporting_Facility = CType(MyBase.Tables("Exporting_Facility"), Exporting_FacilityDataTable)
        If (initTable = True) Then
            If (Not (Me.tableExporting_Facility) Is Nothing) Then
                Me.tableExporting_Facility.InitVars()
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DSProgramInfo"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/HTProgramInfoDataSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableWorld_Language = New World_LanguageDataTable()
        MyBase.Tables.Add(Me.tableWorld_Language)
        Me.tableContact_Role_Type = New Contact_Role_TypeDataTable()
        MyBase.Tables.Add(Me.tableContact_Role_Type)
        Me.tableInsurance_Type = New Insurance_TypeDataTable()
        MyBase.Tables.Add(Me.tableInsurance_Type)
        Me.tableRace = New RaceDataTable()
        MyBase.Tables.Add(Me.tableRace)
        Me.tableTracking_Status = New Tracking_StatusDataTable()
        MyBase.Tables.Add(Me.tableTracking_Status)
        Me.tableEI_PARTY = New EI_PARTYDataTable()
        MyBase.Tables.Add(Me.tableEI_PARTY)
        Me.tableAudiologist = New AudiologistDataTable()
        MyBase.Tables.Add(Me.tableAudiologist)
        Me.tableScreener = New ScreenerDataTable()
        MyBase.Tables.Add(Me.tableScreener)
        Me.tablePhysician = New PhysicianDataTable()
        MyBase.Tables.Add(Me.tablePhysician)
        Me.tableEHDI_Stage = New EHDI_StageDataTable()
        MyBase.Tables.Add(Me.tableEHDI_Stage)
        Me.tableTest_Type = New Test_TypeDataTable()
        MyBase.Tables.Add(Me.tableTest_Type)
        Me.tableTest_Result = New Test_ResultDataTable()
        MyBase.Tables.Add(Me.tableTest_Result)
        Me.tableObject_Property_Name = New Object_Property_NameDataTable()
        MyBase.Tables.Add(Me.tableObject_Property_Name)
        Me.tableNursery_Level = New Nursery_LevelDataTable()
        MyBase.Tables.Add(Me.tableNursery_Level)
        Me.tableFacility = New FacilityDataTable()
        MyBase.Tables.Add(Me.tableFacility)
        Me.tableExporting_Facility = New Exporting_FacilityDataTable()
        MyBase.Tables.Add(Me.tableExporting_Facility)
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeWorld_Language() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeContact_Role_Type() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeInsurance_Type() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeRace() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTracking_Status() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeEI_PARTY() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeAudiologist() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeScreener() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializePhysician() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeEHDI_Stage() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTest_Type() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeTest_Result() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeObject_Property_Name() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeNursery_Level() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeFacility() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeExporting_Facility() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DSProgramInfo = New DSProgramInfo()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

#Region "DSProgramInfo.World_LanguageDataTable"
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class World_LanguageDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable

        Private columncode As System.Data.DataColumn

        Private columnalt_code As System.Data.DataColumn

        Private columndescription As System.Data.DataColumn

        Private columnvisibility As System.Data.DataColumn

        Private columnlist_order As System.Data.DataColumn

        Public Event World_LanguageRowChanging As World_LanguageRowChangeEventHandler

        Public Event World_LanguageRowChanged As World_LanguageRowChangeEventHandler

        Public Event World_LanguageRowDeleting As World_LanguageRowChangeEventHandler

        Public Event World_LanguageRowDeleted As World_LanguageRowChangeEventHandler

    End Class
#End Region

End Class
End Namespace
