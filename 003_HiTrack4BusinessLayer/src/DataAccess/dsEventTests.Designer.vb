Option Strict Off
Option Explicit On

Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsEventTests"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsEventTests
    Inherits HiTrack_4.BusinessLayer.BaseDataSet
    
    Private tableprocEventListAllForBaby As procEventListAllForBabyDataTable
    
    Private tableprocTestListForBaby As procTestListForBabyDataTable
    
    Private tablevwPersonFull As vwPersonFullDataTable
    
    Private tableEventStatus As EventStatusDataTable
    
    Private tableEventStage As EventStageDataTable
    
    Private tableFacility As FacilityDataTable
    
    Private tableEventTests As EventTestsDataTable
    
    Private tableEquipment_Type As Equipment_TypeDataTable
    
    Private tableTestType4Stage As TestType4StageDataTable
    
    Private tableTestResults4Type As TestResults4TypeDataTable
    
    Private relationEventStatusprocEventListAllForBaby As Global.System.Data.DataRelation
    
    Private relationEventStageprocEventListAllForBaby As Global.System.Data.DataRelation
    
    Private relationFacilityprocEventListAllForBaby As Global.System.Data.DataRelation
    
    Private relationvwPersonFullprocEventListAllForBaby As Global.System.Data.DataRelation
    
    Private relationprocEventListAllForBabyprocTestListForBaby As Global.System.Data.DataRelation
    
    Private relationvwPersonFullprocTestListForBaby As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("procEventListAllForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procEventListAllForBabyDataTable(ds.Tables("procEventListAllForBaby")))
            End If
            If (Not (ds.Tables("procTestListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
            End If
            If (Not (ds.Tables("vwPersonFull")) Is Nothing) Then
                MyBase.Tables.Add(New vwPersonFullDataTable(ds.Tables("vwPersonFull")))
            End If
            If (Not (ds.Tables("EventStatus")) Is Nothing) Then
                MyBase.Tables.Add(New EventStatusDataTable(ds.Tables("EventStatus")))
            End If
            If (Not (ds.Tables("EventStage")) Is Nothing) Then
                MyBase.Tables.Add(New EventStageDataTable(ds.Tables("EventStage")))
            End If
            If (Not (ds.Tables("Facility")) Is Nothing) Then
                MyBase.Tables.Add(New FacilityDataTable(ds.Tables("Facility")))
            End If
            If (Not (ds.Tables("EventTests")) Is Nothing) Then
                MyBase.Tables.Add(New EventTestsDataTable(ds.Tables("EventTests")))
            End If
            If (Not (ds.Tables("Equipment_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Equipment_TypeDataTable(ds.Tables("Equipment_Type")))
            End If
            If (Not (ds.Tables("TestType4Stage")) Is Nothing) Then
                MyBase.Tables.Add(New TestType4StageDataTable(ds.Tables("TestType4Stage")))
            End If
            If (Not (ds.Tables("TestResults4Type")) Is Nothing) Then
                MyBase.Tables.Add(New TestResults4TypeDataTable(ds.Tables("TestResults4Type")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procEventListAllForBaby() As procEventListAllForBabyDataTable
        Get
            Return Me.tableprocEventListAllForBaby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procTestListForBaby() As procTestListForBabyDataTable
        Get
            Return Me.tableprocTestListForBaby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property vwPersonFull() As vwPersonFullDataTable
        Get
            Return Me.tablevwPersonFull
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EventStatus() As EventStatusDataTable
        Get
            Return Me.tableEventStatus
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EventStage() As EventStageDataTable
        Get
            Return Me.tableEventStage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Facility() As FacilityDataTable
        Get
            Return Me.tableFacility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EventTests() As EventTestsDataTable
        Get
            Return Me.tableEventTests
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Equipment_Type() As Equipment_TypeDataTable
        Get
            Return Me.tableEquipment_Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TestType4Stage() As TestType4StageDataTable
        Get
            Return Me.tableTestType4Stage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TestResults4Type() As TestResults4TypeDataTable
        Get
            Return Me.tableTestResults4Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsEventTests = CType(MyBase.Clone,dsEventTests)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("procEventListAllForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procEventListAllForBabyDataTable(ds.Tables("procEventListAllForBaby")))
            End If
            If (Not (ds.Tables("procTestListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
            End If
            If (Not (ds.Tables("vwPersonFull")) Is Nothing) Then
                MyBase.Tables.Add(New vwPersonFullDataTable(ds.Tables("vwPersonFull")))
            End If
            If (Not (ds.Tables("EventStatus")) Is Nothing) Then
                MyBase.Tables.Add(New EventStatusDataTable(ds.Tables("EventStatus")))
            End If
            If (Not (ds.Tables("EventStage")) Is Nothing) Then
                MyBase.Tables.Add(New EventStageDataTable(ds.Tables("EventStage")))
            End If
            If (Not (ds.Tables("Facility")) Is Nothing) Then
                MyBase.Tables.Add(New FacilityDataTable(ds.Tables("Facility")))
            End If
            If (Not (ds.Tables("EventTests")) Is Nothing) Then
                MyBase.Tables.Add(New EventTestsDataTable(ds.Tables("EventTests")))
            End If
            If (Not (ds.Tables("Equipment_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Equipment_TypeDataTable(ds.Tables("Equipment_Type")))
            End If
            If (Not (ds.Tables("TestType4Stage")) Is Nothing) Then
                MyBase.Tables.Add(New TestType4StageDataTable(ds.Tables("TestType4Stage")))
            End If
            If (Not (ds.Tables("TestResults4Type")) Is Nothing) Then
                MyBase.Tables.Add(New TestResults4TypeDataTable(ds.Tables("TestResults4Type")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableprocEventListAllForBaby = CType(MyBase.Tables("procEventListAllForBaby"),procEventListAllForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocEventListAllForBaby) Is Nothing) Then
                Me.tableprocEventListAllForBaby.InitVars
            End If
        End If
        Me.tableprocTestListForBaby = CType(MyBase.Tables("procTestListForBaby"),procTestListForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocTestListForBaby) Is Nothing) Then
                Me.tableprocTestListForBaby.InitVars
            End If
        End If
        Me.tablevwPersonFull = CType(MyBase.Tables("vwPersonFull"),vwPersonFullDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevwPersonFull) Is Nothing) Then
                Me.tablevwPersonFull.InitVars
            End If
        End If
        Me.tableEventStatus = CType(MyBase.Tables("EventStatus"),EventStatusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEventStatus) Is Nothing) Then
                Me.tableEventStatus.InitVars
            End If
        End If
        Me.tableEventStage = CType(MyBase.Tables("EventStage"),EventStageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEventStage) Is Nothing) Then
                Me.tableEventStage.InitVars
            End If
        End If
        Me.tableFacility = CType(MyBase.Tables("Facility"),FacilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFacility) Is Nothing) Then
                Me.tableFacility.InitVars
            End If
        End If
        Me.tableEventTests = CType(MyBase.Tables("EventTests"),EventTestsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEventTests) Is Nothing) Then
                Me.tableEventTests.InitVars
            End If
        End If
        Me.tableEquipment_Type = CType(MyBase.Tables("Equipment_Type"),Equipment_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEquipment_Type) Is Nothing) Then
                Me.tableEquipment_Type.InitVars
            End If
        End If
        Me.tableTestType4Stage = CType(MyBase.Tables("TestType4Stage"),TestType4StageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTestType4Stage) Is Nothing) Then
                Me.tableTestType4Stage.InitVars
            End If
        End If
        Me.tableTestResults4Type = CType(MyBase.Tables("TestResults4Type"),TestResults4TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTestResults4Type) Is Nothing) Then
                Me.tableTestResults4Type.InitVars
            End If
        End If
        Me.relationEventStatusprocEventListAllForBaby = Me.Relations("EventStatusprocEventListAllForBaby")
        Me.relationEventStageprocEventListAllForBaby = Me.Relations("EventStageprocEventListAllForBaby")
        Me.relationFacilityprocEventListAllForBaby = Me.Relations("FacilityprocEventListAllForBaby")
        Me.relationvwPersonFullprocEventListAllForBaby = Me.Relations("vwPersonFullprocEventListAllForBaby")
        Me.relationprocEventListAllForBabyprocTestListForBaby = Me.Relations("procEventListAllForBabyprocTestListForBaby")
        Me.relationvwPersonFullprocTestListForBaby = Me.Relations("vwPersonFullprocTestListForBaby")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsEventTests"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsEventTests.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableprocEventListAllForBaby = New procEventListAllForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocEventListAllForBaby)
        Me.tableprocTestListForBaby = New procTestListForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocTestListForBaby)
        Me.tablevwPersonFull = New vwPersonFullDataTable()
        MyBase.Tables.Add(Me.tablevwPersonFull)
        Me.tableEventStatus = New EventStatusDataTable()
        MyBase.Tables.Add(Me.tableEventStatus)
        Me.tableEventStage = New EventStageDataTable()
        MyBase.Tables.Add(Me.tableEventStage)
        Me.tableFacility = New FacilityDataTable()
        MyBase.Tables.Add(Me.tableFacility)
        Me.tableEventTests = New EventTestsDataTable()
        MyBase.Tables.Add(Me.tableEventTests)
        Me.tableEquipment_Type = New Equipment_TypeDataTable()
        MyBase.Tables.Add(Me.tableEquipment_Type)
        Me.tableTestType4Stage = New TestType4StageDataTable()
        MyBase.Tables.Add(Me.tableTestType4Stage)
        Me.tableTestResults4Type = New TestResults4TypeDataTable()
        MyBase.Tables.Add(Me.tableTestResults4Type)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("EventStatusprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableEventStatus.codeColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.event_status_codeColumn})
        Me.tableprocEventListAllForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("EventStageprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableEventStage.codeColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.baby_stage_codeColumn})
        Me.tableprocEventListAllForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("FacilityprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableFacility.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.facility_idColumn})
        Me.tableprocEventListAllForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("vwPersonFullprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tablevwPersonFull.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.medical_person_idColumn})
        Me.tableprocEventListAllForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("procEventListAllForBabyprocTestListForBaby", New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.event_idColumn})
        Me.tableprocTestListForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("vwPersonFullprocTestListForBaby", New Global.System.Data.DataColumn() {Me.tablevwPersonFull.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.screener_idColumn})
        Me.tableprocTestListForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationEventStatusprocEventListAllForBaby = New Global.System.Data.DataRelation("EventStatusprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableEventStatus.codeColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.event_status_codeColumn}, false)
        Me.Relations.Add(Me.relationEventStatusprocEventListAllForBaby)
        Me.relationEventStageprocEventListAllForBaby = New Global.System.Data.DataRelation("EventStageprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableEventStage.codeColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.baby_stage_codeColumn}, false)
        Me.Relations.Add(Me.relationEventStageprocEventListAllForBaby)
        Me.relationFacilityprocEventListAllForBaby = New Global.System.Data.DataRelation("FacilityprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tableFacility.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.facility_idColumn}, false)
        Me.Relations.Add(Me.relationFacilityprocEventListAllForBaby)
        Me.relationvwPersonFullprocEventListAllForBaby = New Global.System.Data.DataRelation("vwPersonFullprocEventListAllForBaby", New Global.System.Data.DataColumn() {Me.tablevwPersonFull.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.medical_person_idColumn}, false)
        Me.Relations.Add(Me.relationvwPersonFullprocEventListAllForBaby)
        Me.relationprocEventListAllForBabyprocTestListForBaby = New Global.System.Data.DataRelation("procEventListAllForBabyprocTestListForBaby", New Global.System.Data.DataColumn() {Me.tableprocEventListAllForBaby.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.event_idColumn}, false)
        Me.Relations.Add(Me.relationprocEventListAllForBabyprocTestListForBaby)
        Me.relationvwPersonFullprocTestListForBaby = New Global.System.Data.DataRelation("vwPersonFullprocTestListForBaby", New Global.System.Data.DataColumn() {Me.tablevwPersonFull.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.screener_idColumn}, false)
        Me.Relations.Add(Me.relationvwPersonFullprocTestListForBaby)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocEventListAllForBaby() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocTestListForBaby() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializevwPersonFull() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEventStatus() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEventStage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeFacility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEventTests() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEquipment_Type() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTestType4Stage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTestResults4Type() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsEventTests = New dsEventTests()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class procEventListAllForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnfacility_id As Global.System.Data.DataColumn
        
        Private columnmedical_person_id As Global.System.Data.DataColumn
        
        Private columnevent_status_code As Global.System.Data.DataColumn
        
        Private columnbaby_stage_code As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columnevent_date As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnpredischarge As Global.System.Data.DataColumn
        
        Public Event procEventListAllForBabyRowChanging As procEventListAllForBabyRowChangeEventHandler
        
        Public Event procEventListAllForBabyRowChanged As procEventListAllForBabyRowChangeEventHandler
        
        Public Event procEventListAllForBabyRowDeleting As procEventListAllForBabyRowChangeEventHandler
        
        Public Event procEventListAllForBabyRowDeleted As procEventListAllForBabyRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
