Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsRiskIndicatorReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsRiskIndicatorReport
    Inherits Global.System.Data.DataSet
    
    Private tableheader As headerDataTable
    
    Private tableBabyInfo As BabyInfoDataTable
    
    Private tableRiskIndicator_list As RiskIndicator_listDataTable
    
    Private tableSummary As SummaryDataTable
    
    Private tableSummary_gender_count As Summary_gender_countDataTable
    
    Private tableSummary_risk_count As Summary_risk_countDataTable
    
    Private tableSummary_DxType_count As Summary_DxType_countDataTable
    
    Private tableSummary_disType_count As Summary_disType_countDataTable
    
    Private tableSummary_degreeType_count As Summary_degreeType_countDataTable
    
    Private tableNursery_summary As Nursery_summaryDataTable
    
    Private tablemethod As methodDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private relationbaby_riskIndicator As Global.System.Data.DataRelation
    
    Private relationsummary_gender_count As Global.System.Data.DataRelation
    
    Private relationsummary_risk_count As Global.System.Data.DataRelation
    
    Private relationsummary_DxType_count As Global.System.Data.DataRelation
    
    Private relationsummary_disType_count As Global.System.Data.DataRelation
    
    Private relationsummary_degreeType_count As Global.System.Data.DataRelation
    
    Private relationSummary_Nursery_summary As Global.System.Data.DataRelation
    
    Private relationSummary_method As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicator_list")) Is Nothing) Then
                MyBase.Tables.Add(New RiskIndicator_listDataTable(ds.Tables("RiskIndicator_list")))
            End If
            If (Not (ds.Tables("Summary")) Is Nothing) Then
                MyBase.Tables.Add(New SummaryDataTable(ds.Tables("Summary")))
            End If
            If (Not (ds.Tables("Summary_gender_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_gender_countDataTable(ds.Tables("Summary_gender_count")))
            End If
            If (Not (ds.Tables("Summary_risk_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_risk_countDataTable(ds.Tables("Summary_risk_count")))
            End If
            If (Not (ds.Tables("Summary_DxType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_DxType_countDataTable(ds.Tables("Summary_DxType_count")))
            End If
            If (Not (ds.Tables("Summary_disType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_disType_countDataTable(ds.Tables("Summary_disType_count")))
            End If
            If (Not (ds.Tables("Summary_degreeType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_degreeType_countDataTable(ds.Tables("Summary_degreeType_count")))
            End If
            If (Not (ds.Tables("Nursery_summary")) Is Nothing) Then
                MyBase.Tables.Add(New Nursery_summaryDataTable(ds.Tables("Nursery_summary")))
            End If
            If (Not (ds.Tables("method")) Is Nothing) Then
                MyBase.Tables.Add(New methodDataTable(ds.Tables("method")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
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
    Public ReadOnly Property header() As headerDataTable
        Get
            Return Me.tableheader
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskIndicator_list() As RiskIndicator_listDataTable
        Get
            Return Me.tableRiskIndicator_list
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary() As SummaryDataTable
        Get
            Return Me.tableSummary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_gender_count() As Summary_gender_countDataTable
        Get
            Return Me.tableSummary_gender_count
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_risk_count() As Summary_risk_countDataTable
        Get
            Return Me.tableSummary_risk_count
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_DxType_count() As Summary_DxType_countDataTable
        Get
            Return Me.tableSummary_DxType_count
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_disType_count() As Summary_disType_countDataTable
        Get
            Return Me.tableSummary_disType_count
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_degreeType_count() As Summary_degreeType_countDataTable
        Get
            Return Me.tableSummary_degreeType_count
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Nursery_summary() As Nursery_summaryDataTable
        Get
            Return Me.tableNursery_summary
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property method() As methodDataTable
        Get
            Return Me.tablemethod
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
        Dim cln As DsRiskIndicatorReport = CType(MyBase.Clone,DsRiskIndicatorReport)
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
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicator_list")) Is Nothing) Then
                MyBase.Tables.Add(New RiskIndicator_listDataTable(ds.Tables("RiskIndicator_list")))
            End If
            If (Not (ds.Tables("Summary")) Is Nothing) Then
                MyBase.Tables.Add(New SummaryDataTable(ds.Tables("Summary")))
            End If
            If (Not (ds.Tables("Summary_gender_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_gender_countDataTable(ds.Tables("Summary_gender_count")))
            End If
            If (Not (ds.Tables("Summary_risk_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_risk_countDataTable(ds.Tables("Summary_risk_count")))
            End If
            If (Not (ds.Tables("Summary_DxType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_DxType_countDataTable(ds.Tables("Summary_DxType_count")))
            End If
            If (Not (ds.Tables("Summary_disType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_disType_countDataTable(ds.Tables("Summary_disType_count")))
            End If
            If (Not (ds.Tables("Summary_degreeType_count")) Is Nothing) Then
                MyBase.Tables.Add(New Summary_degreeType_countDataTable(ds.Tables("Summary_degreeType_count")))
            End If
            If (Not (ds.Tables("Nursery_summary")) Is Nothing) Then
                MyBase.Tables.Add(New Nursery_summaryDataTable(ds.Tables("Nursery_summary")))
            End If
            If (Not (ds.Tables("method")) Is Nothing) Then
                MyBase.Tables.Add(New methodDataTable(ds.Tables("method")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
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
        Me.tableheader = CType(MyBase.Tables("header"),headerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableheader) Is Nothing) Then
                Me.tableheader.InitVars
            End If
        End If
        Me.tableBabyInfo = CType(MyBase.Tables("BabyInfo"),BabyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBabyInfo) Is Nothing) Then
                Me.tableBabyInfo.InitVars
            End If
        End If
        Me.tableRiskIndicator_list = CType(MyBase.Tables("RiskIndicator_list"),RiskIndicator_listDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskIndicator_list) Is Nothing) Then
                Me.tableRiskIndicator_list.InitVars
            End If
        End If
        Me.tableSummary = CType(MyBase.Tables("Summary"),SummaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary) Is Nothing) Then
                Me.tableSummary.InitVars
            End If
        End If
        Me.tableSummary_gender_count = CType(MyBase.Tables("Summary_gender_count"),Summary_gender_countDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary_gender_count) Is Nothing) Then
                Me.tableSummary_gender_count.InitVars
            End If
        End If
        Me.tableSummary_risk_count = CType(MyBase.Tables("Summary_risk_count"),Summary_risk_countDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary_risk_count) Is Nothing) Then
                Me.tableSummary_risk_count.InitVars
            End If
        End If
        Me.tableSummary_DxType_count = CType(MyBase.Tables("Summary_DxType_count"),Summary_DxType_countDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary_DxType_count) Is Nothing) Then
                Me.tableSummary_DxType_count.InitVars
            End If
        End If
        Me.tableSummary_disType_count = CType(MyBase.Tables("Summary_disType_count"),Summary_disType_countDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary_disType_count) Is Nothing) Then
                Me.tableSummary_disType_count.InitVars
            End If
        End If
        Me.tableSummary_degreeType_count = CType(MyBase.Tables("Summary_degreeType_count"),Summary_degreeType_countDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSummary_degreeType_count) Is Nothing) Then
                Me.tableSummary_degreeType_count.InitVars
            End If
        End If
        Me.tableNursery_summary = CType(MyBase.Tables("Nursery_summary"),Nursery_summaryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNursery_summary) Is Nothing) Then
                Me.tableNursery_summary.InitVars
            End If
        End If
        Me.tablemethod = CType(MyBase.Tables("method"),methodDataTable)
        If (initTable = true) Then
            If (Not (Me.tablemethod) Is Nothing) Then
                Me.tablemethod.InitVars
            End If
        End If
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
        Me.relationbaby_riskIndicator = Me.Relations("baby_riskIndicator")
        Me.relationsummary_gender_count = Me.Relations("summary_gender_count")
        Me.relationsummary_risk_count = Me.Relations("summary_risk_count")
        Me.relationsummary_DxType_count = Me.Relations("summary_DxType_count")
        Me.relationsummary_disType_count = Me.Relations("summary_disType_count")
        Me.relationsummary_degreeType_count = Me.Relations("summary_degreeType_count")
        Me.relationSummary_Nursery_summary = Me.Relations("Summary_Nursery_summary")
        Me.relationSummary_method = Me.Relations("Summary_method")
    End Sub
    
End Class
