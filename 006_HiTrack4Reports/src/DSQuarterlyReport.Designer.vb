Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DSQuarterlyReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DSQuarterlyReport
    Inherits Global.System.Data.DataSet
    
    Private tableg_or_f As g_or_fDataTable
    
    Private tableHearingStatusReferred As HearingStatusReferredDataTable
    
    Private tableHearingStatusNotReferred As HearingStatusNotReferredDataTable
    
    Private tableIPNoInfo As IPNoInfoDataTable
    
    Private tableIPDeceased As IPDeceasedDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private tableInpatientScreened As InpatientScreenedDataTable
    
    Private tableInpatientPassed As InpatientPassedDataTable
    
    Private tableOutpatientScreened As OutpatientScreenedDataTable
    
    Private tablequarter As quarterDataTable
    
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
            If (Not (ds.Tables("g_or_f")) Is Nothing) Then
                MyBase.Tables.Add(New g_or_fDataTable(ds.Tables("g_or_f")))
            End If
            If (Not (ds.Tables("HearingStatusReferred")) Is Nothing) Then
                MyBase.Tables.Add(New HearingStatusReferredDataTable(ds.Tables("HearingStatusReferred")))
            End If
            If (Not (ds.Tables("HearingStatusNotReferred")) Is Nothing) Then
                MyBase.Tables.Add(New HearingStatusNotReferredDataTable(ds.Tables("HearingStatusNotReferred")))
            End If
            If (Not (ds.Tables("IPNoInfo")) Is Nothing) Then
                MyBase.Tables.Add(New IPNoInfoDataTable(ds.Tables("IPNoInfo")))
            End If
            If (Not (ds.Tables("IPDeceased")) Is Nothing) Then
                MyBase.Tables.Add(New IPDeceasedDataTable(ds.Tables("IPDeceased")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("InpatientScreened")) Is Nothing) Then
                MyBase.Tables.Add(New InpatientScreenedDataTable(ds.Tables("InpatientScreened")))
            End If
            If (Not (ds.Tables("InpatientPassed")) Is Nothing) Then
                MyBase.Tables.Add(New InpatientPassedDataTable(ds.Tables("InpatientPassed")))
            End If
            If (Not (ds.Tables("OutpatientScreened")) Is Nothing) Then
                MyBase.Tables.Add(New OutpatientScreenedDataTable(ds.Tables("OutpatientScreened")))
            End If
            If (Not (ds.Tables("quarter")) Is Nothing) Then
                MyBase.Tables.Add(New quarterDataTable(ds.Tables("quarter")))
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
    Public ReadOnly Property g_or_f() As g_or_fDataTable
        Get
            Return Me.tableg_or_f
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HearingStatusReferred() As HearingStatusReferredDataTable
        Get
            Return Me.tableHearingStatusReferred
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HearingStatusNotReferred() As HearingStatusNotReferredDataTable
        Get
            Return Me.tableHearingStatusNotReferred
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IPNoInfo() As IPNoInfoDataTable
        Get
            Return Me.tableIPNoInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IPDeceased() As IPDeceasedDataTable
        Get
            Return Me.tableIPDeceased
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InpatientScreened() As InpatientScreenedDataTable
        Get
            Return Me.tableInpatientScreened
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InpatientPassed() As InpatientPassedDataTable
        Get
            Return Me.tableInpatientPassed
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OutpatientScreened() As OutpatientScreenedDataTable
        Get
            Return Me.tableOutpatientScreened
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property quarter() As quarterDataTable
        Get
            Return Me.tablequarter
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
        Dim cln As DSQuarterlyReport = CType(MyBase.Clone,DSQuarterlyReport)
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
            If (Not (ds.Tables("g_or_f")) Is Nothing) Then
                MyBase.Tables.Add(New g_or_fDataTable(ds.Tables("g_or_f")))
            End If
            If (Not (ds.Tables("HearingStatusReferred")) Is Nothing) Then
                MyBase.Tables.Add(New HearingStatusReferredDataTable(ds.Tables("HearingStatusReferred")))
            End If
            If (Not (ds.Tables("HearingStatusNotReferred")) Is Nothing) Then
                MyBase.Tables.Add(New HearingStatusNotReferredDataTable(ds.Tables("HearingStatusNotReferred")))
            End If
            If (Not (ds.Tables("IPNoInfo")) Is Nothing) Then
                MyBase.Tables.Add(New IPNoInfoDataTable(ds.Tables("IPNoInfo")))
            End If
            If (Not (ds.Tables("IPDeceased")) Is Nothing) Then
                MyBase.Tables.Add(New IPDeceasedDataTable(ds.Tables("IPDeceased")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("InpatientScreened")) Is Nothing) Then
                MyBase.Tables.Add(New InpatientScreenedDataTable(ds.Tables("InpatientScreened")))
            End If
            If (Not (ds.Tables("InpatientPassed")) Is Nothing) Then
                MyBase.Tables.Add(New InpatientPassedDataTable(ds.Tables("InpatientPassed")))
            End If
            If (Not (ds.Tables("OutpatientScreened")) Is Nothing) Then
                MyBase.Tables.Add(New OutpatientScreenedDataTable(ds.Tables("OutpatientScreened")))
            End If
            If (Not (ds.Tables("quarter")) Is Nothing) Then
                MyBase.Tables.Add(New quarterDataTable(ds.Tables("quarter")))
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
        Me.tableg_or_f = CType(MyBase.Tables("g_or_f"),g_or_fDataTable)
        If (initTable = true) Then
            If (Not (Me.tableg_or_f) Is Nothing) Then
                Me.tableg_or_f.InitVars
            End If
        End If
        Me.tableHearingStatusReferred = CType(MyBase.Tables("HearingStatusReferred"),HearingStatusReferredDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearingStatusReferred) Is Nothing) Then
                Me.tableHearingStatusReferred.InitVars
            End If
        End If
        Me.tableHearingStatusNotReferred = CType(MyBase.Tables("HearingStatusNotReferred"),HearingStatusNotReferredDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearingStatusNotReferred) Is Nothing) Then
                Me.tableHearingStatusNotReferred.InitVars
            End If
        End If
        Me.tableIPNoInfo = CType(MyBase.Tables("IPNoInfo"),IPNoInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIPNoInfo) Is Nothing) Then
                Me.tableIPNoInfo.InitVars
            End If
        End If
        Me.tableIPDeceased = CType(MyBase.Tables("IPDeceased"),IPDeceasedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIPDeceased) Is Nothing) Then
                Me.tableIPDeceased.InitVars
            End If
        End If
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
        Me.tableInpatientScreened = CType(MyBase.Tables("InpatientScreened"),InpatientScreenedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInpatientScreened) Is Nothing) Then
                Me.tableInpatientScreened.InitVars
            End If
        End If
        Me.tableInpatientPassed = CType(MyBase.Tables("InpatientPassed"),InpatientPassedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInpatientPassed) Is Nothing) Then
                Me.tableInpatientPassed.InitVars
            End If
        End If
        Me.tableOutpatientScreened = CType(MyBase.Tables("OutpatientScreened"),OutpatientScreenedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOutpatientScreened) Is Nothing) Then
                Me.tableOutpatientScreened.InitVars
            End If
        End If
        Me.tablequarter = CType(MyBase.Tables("quarter"),quarterDataTable)
        If (initTable = true) Then
            If (Not (Me.tablequarter) Is Nothing) Then
                Me.tablequarter.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DSQuarterlyReport"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableg_or_f = New g_or_fDataTable()
        MyBase.Tables.Add(Me.tableg_or_f)
        Me.tableHearingStatusReferred = New HearingStatusReferredDataTable()
        MyBase.Tables.Add(Me.tableHearingStatusReferred)
        Me.tableHearingStatusNotReferred = New HearingStatusNotReferredDataTable()
        MyBase.Tables.Add(Me.tableHearingStatusNotReferred)
        Me.tableIPNoInfo = New IPNoInfoDataTable()
        MyBase.Tables.Add(Me.tableIPNoInfo)
        Me.tableIPDeceased = New IPDeceasedDataTable()
        MyBase.Tables.Add(Me.tableIPDeceased)
        Me.tablecriteria = New criteriaDataTable()
        MyBase.Tables.Add(Me.tablecriteria)
        Me.tableInpatientScreened = New InpatientScreenedDataTable()
        MyBase.Tables.Add(Me.tableInpatientScreened)
        Me.tableInpatientPassed = New InpatientPassedDataTable()
        MyBase.Tables.Add(Me.tableInpatientPassed)
        Me.tableOutpatientScreened = New OutpatientScreenedDataTable()
        MyBase.Tables.Add(Me.tableOutpatientScreened)
        Me.tablequarter = New quarterDataTable()
        MyBase.Tables.Add(Me.tablequarter)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fHearingStatusReferred", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableHearingStatusReferred.g_or_f_idColumn})
        Me.tableHearingStatusReferred.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fHearingStatusNotReferred", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableHearingStatusNotReferred.g_or_f_idColumn})
        Me.tableHearingStatusNotReferred.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fIPNoInfo", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableIPNoInfo.g_or_f_idColumn})
        Me.tableIPNoInfo.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fIPDeceased", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableIPDeceased.g_or_f_idColumn})
        Me.tableIPDeceased.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fInpatientScreened", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableInpatientScreened.g_or_f_idColumn})
        Me.tableInpatientScreened.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fInpatientPassed", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableInpatientPassed.g_or_f_idColumn})
        Me.tableInpatientPassed.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("g_or_fOutpatientScreened", New Global.System.Data.DataColumn() {Me.tableg_or_f.idColumn}, New Global.System.Data.DataColumn() {Me.tableOutpatientScreened.g_or_f_idColumn})
        Me.tableOutpatientScreened.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeg_or_f() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHearingStatusReferred() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHearingStatusNotReferred() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIPNoInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeIPDeceased() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInpatientScreened() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInpatientPassed() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOutpatientScreened() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializequarter() As Boolean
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
        Dim ds As DSQuarterlyReport = New DSQuarterlyReport()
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
    Partial Public Class g_or_fDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "g_or_f"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        Public Event g_or_fRowChanging As g_or_fRowChangeEventHandler
        
        Public Event g_or_fRowChanged As g_or_fRowChangeEventHandler
        
        Public Event g_or_fRowDeleting As g_or_fRowChangeEventHandler
        
        Public Event g_or_fRowDeleted As g_or_fRowChangeEventHandler
        
    End Class
    
End Class
