'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough()>  _
Partial Public Class HiTrackReport
    Inherits Global.System.Data.DataSet
    
    Private tableheader As headerDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private tableadvCriteria As advCriteriaDataTable
    
    Private tableBabyInfo As BabyInfoDataTable
    
    Private tableRiskIndicator_list As RiskIndicator_listDataTable
    
    Private tableSummary As SummaryDataTable
    
    Private tableSummary_gender_count As Summary_gender_countDataTable
    
    Private tableSummary_risk_count As Summary_risk_countDataTable
    
    Private tableSummary_DxType_count As Summary_DxType_countDataTable
    
    Private tableSummary_disType_count As Summary_disType_countDataTable
    
    Private tableSummary_degreeType_count As Summary_degreeType_countDataTable
    
    Private tableSummary_nursery_count As Summary_nursery_countDataTable
    
    Private tablemethod As methodDataTable
    
    Private relationheader_criteria As Global.System.Data.DataRelation
    
    Private relationheader_advCriteria As Global.System.Data.DataRelation
    
    Private relationbaby_riskIndicator As Global.System.Data.DataRelation
    
    Private relationsummary_gender_count As Global.System.Data.DataRelation
    
    Private relationsummary_risk_count As Global.System.Data.DataRelation
    
    Private relationsummary_DxType_count As Global.System.Data.DataRelation
    
    Private relationsummary_disType_count As Global.System.Data.DataRelation
    
    Private relationsummary_degreeType_count As Global.System.Data.DataRelation
    
    Private relationsummary_nursery_count As Global.System.Data.DataRelation
    
    Private relationsummary_method_desc As Global.System.Data.DataRelation
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim schema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (schema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(schema)))
            If (Not (ds.Tables("header")) Is Nothing) Then
                Me.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                Me.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("advCriteria")) Is Nothing) Then
                Me.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                Me.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicator_list")) Is Nothing) Then
                Me.Tables.Add(New RiskIndicator_listDataTable(ds.Tables("RiskIndicator_list")))
            End If
            If (Not (ds.Tables("Summary")) Is Nothing) Then
                Me.Tables.Add(New SummaryDataTable(ds.Tables("Summary")))
            End If
            If (Not (ds.Tables("Summary_gender_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_gender_countDataTable(ds.Tables("Summary_gender_count")))
            End If
            If (Not (ds.Tables("Summary_risk_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_risk_countDataTable(ds.Tables("Summary_risk_count")))
            End If
            If (Not (ds.Tables("Summary_DxType_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_DxType_countDataTable(ds.Tables("Summary_DxType_count")))
            End If
            If (Not (ds.Tables("Summary_disType_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_disType_countDataTable(ds.Tables("Summary_disType_count")))
            End If
            If (Not (ds.Tables("Summary_degreeType_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_degreeType_countDataTable(ds.Tables("Summary_degreeType_count")))
            End If
            If (Not (ds.Tables("Summary_nursery_count")) Is Nothing) Then
                Me.Tables.Add(New Summary_nursery_countDataTable(ds.Tables("Summary_nursery_count")))
            End If
            If (Not (ds.Tables("method")) Is Nothing) Then
                Me.Tables.Add(New methodDataTable(ds.Tables("method")))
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
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property header() As headerDataTable
        Get
            Return Me.tableheader
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property advCriteria() As advCriteriaDataTable
        Get
            Return Me.tableadvCriteria
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskIndicator_list() As RiskIndicator_listDataTable
        Get
            Return Me.tableRiskIndicator_list
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary() As SummaryDataTable
        Get
            Return Me.tableSummary
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_gender_count() As Summary_gender_countDataTable
        Get
            Return Me.tableSummary_gender_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_risk_count() As Summary_risk_countDataTable
        Get
            Return Me.tableSummary_risk_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_DxType_count() As Summary_DxType_countDataTable
        Get
            Return Me.tableSummary_DxType_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_disType_count() As Summary_disType_countDataTable
        Get
            Return Me.tableSummary_disType_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_degreeType_count() As Summary_degreeType_countDataTable
        Get
            Return Me.tableSummary_degreeType_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Summary_nursery_count() As Summary_nursery_countDataTable
        Get
            Return Me.tableSummary_nursery_count
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property method() As methodDataTable
        Get
            Return Me.tablemethod
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As HiTrackReport = CType(MyBase.Clone,HiTrackReport)
        cln.InitVars
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If (Not (ds.Tables("header")) Is Nothing) Then
            Me.Tables.Add(New headerDataTable(ds.Tables("header")))
        End If
        If (Not (ds.Tables("criteria")) Is Nothing) Then
            Me.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
        End If
        If (Not (ds.Tables("advCriteria")) Is Nothing) Then
            Me.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
        End If
        If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
            Me.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
        End If
        If (Not (ds.Tables("RiskIndicator_list")) Is Nothing) Then
            Me.Tables.Add(New RiskIndicator_listDataTable(ds.Tables("RiskIndicator_list")))
        End If
        If (Not (ds.Tables("Summary")) Is Nothing) Then
            Me.Tables.Add(New SummaryDataTable(ds.Tables("Summary")))
        End If
        If (Not (ds.Tables("Summary_gender_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_gender_countDataTable(ds.Tables("Summary_gender_count")))
        End If
        If (Not (ds.Tables("Summary_risk_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_risk_countDataTable(ds.Tables("Summary_risk_count")))
        End If
        If (Not (ds.Tables("Summary_DxType_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_DxType_countDataTable(ds.Tables("Summary_DxType_count")))
        End If
        If (Not (ds.Tables("Summary_disType_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_disType_countDataTable(ds.Tables("Summary_disType_count")))
        End If
        If (Not (ds.Tables("Summary_degreeType_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_degreeType_countDataTable(ds.Tables("Summary_degreeType_count")))
        End If
        If (Not (ds.Tables("Summary_nursery_count")) Is Nothing) Then
            Me.Tables.Add(New Summary_nursery_countDataTable(ds.Tables("Summary_nursery_count")))
        End If
        If (Not (ds.Tables("method")) Is Nothing) Then
            Me.Tables.Add(New methodDataTable(ds.Tables("method")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Overloads Sub InitVars()
        Me.tableheader = CType(Me.Tables("header"),headerDataTable)
        If (Not (Me.tableheader) Is Nothing) Then
            Me.tableheader.InitVars
        End If
        Me.tablecriteria = CType(Me.Tables("criteria"),criteriaDataTable)
        If (Not (Me.tablecriteria) Is Nothing) Then
            Me.tablecriteria.InitVars
        End If
        Me.tableadvCriteria = CType(Me.Tables("advCriteria"),advCriteriaDataTable)
        If (Not (Me.tableadvCriteria) Is Nothing) Then
            Me.tableadvCriteria.InitVars
        End If
        Me.tableBabyInfo = CType(Me.Tables("BabyInfo"),BabyInfoDataTable)
        If (Not (Me.tableBabyInfo) Is Nothing) Then
            Me.tableBabyInfo.InitVars
        End If
        Me.tableRiskIndicator_list = CType(Me.Tables("RiskIndicator_list"),RiskIndicator_listDataTable)
        If (Not (Me.tableRiskIndicator_list) Is Nothing) Then
            Me.tableRiskIndicator_list.InitVars
        End If
        Me.tableSummary = CType(Me.Tables("Summary"),SummaryDataTable)
        If (Not (Me.tableSummary) Is Nothing) Then
            Me.tableSummary.InitVars
        End If
        Me.tableSummary_gender_count = CType(Me.Tables("Summary_gender_count"),Summary_gender_countDataTable)
        If (Not (Me.tableSummary_gender_count) Is Nothing) Then
            Me.tableSummary_gender_count.InitVars
        End If
        Me.tableSummary_risk_count = CType(Me.Tables("Summary_risk_count"),Summary_risk_countDataTable)
        If (Not (Me.tableSummary_risk_count) Is Nothing) Then
            Me.tableSummary_risk_count.InitVars
        End If
        Me.tableSummary_DxType_count = CType(Me.Tables("Summary_DxType_count"),Summary_DxType_countDataTable)
        If (Not (Me.tableSummary_DxType_count) Is Nothing) Then
            Me.tableSummary_DxType_count.InitVars
        End If
        Me.tableSummary_disType_count = CType(Me.Tables("Summary_disType_count"),Summary_disType_countDataTable)
        If (Not (Me.tableSummary_disType_count) Is Nothing) Then
            Me.tableSummary_disType_count.InitVars
        End If
        Me.tableSummary_degreeType_count = CType(Me.Tables("Summary_degreeType_count"),Summary_degreeType_countDataTable)
        If (Not (Me.tableSummary_degreeType_count) Is Nothing) Then
            Me.tableSummary_degreeType_count.InitVars
        End If
        Me.tableSummary_nursery_count = CType(Me.Tables("Summary_nursery_count"),Summary_nursery_countDataTable)
        If (Not (Me.tableSummary_nursery_count) Is Nothing) Then
            Me.tableSummary_nursery_count.InitVars
        End If
        Me.tablemethod = CType(Me.Tables("method"),methodDataTable)
        If (Not (Me.tablemethod) Is Nothing) Then
            Me.tablemethod.InitVars
        End If
        Me.relationheader_criteria = Me.Relations("header_criteria")
        Me.relationheader_advCriteria = Me.Relations("header_advCriteria")
        Me.relationbaby_riskIndicator = Me.Relations("baby_riskIndicator")
        Me.relationsummary_gender_count = Me.Relations("summary_gender_count")
        Me.relationsummary_risk_count = Me.Relations("summary_risk_count")
        Me.relationsummary_DxType_count = Me.Relations("summary_DxType_count")
        Me.relationsummary_disType_count = Me.Relations("summary_disType_count")
        Me.relationsummary_degreeType_count = Me.Relations("summary_degreeType_count")
        Me.relationsummary_nursery_count = Me.Relations("summary_nursery_count")
        Me.relationsummary_method_desc = Me.Relations("summary_method_desc")
    End Sub
    
    Private Sub InitClass()
        Me.DataSetName = "HiTrackReport"
        Me.Prefix = ""
        Me.Namespace = ""
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.CaseSensitive = false
        Me.EnforceConstraints = true
        Me.tableheader = New headerDataTable()
        Me.Tables.Add(Me.tableheader)
        Me.tablecriteria = New criteriaDataTable()
        Me.Tables.Add(Me.tablecriteria)
        Me.tableadvCriteria = New advCriteriaDataTable()
        Me.Tables.Add(Me.tableadvCriteria)
        Me.tableBabyInfo = New BabyInfoDataTable()
        Me.Tables.Add(Me.tableBabyInfo)
        Me.tableRiskIndicator_list = New RiskIndicator_listDataTable()
        Me.Tables.Add(Me.tableRiskIndicator_list)
        Me.tableSummary = New SummaryDataTable()
        Me.Tables.Add(Me.tableSummary)
        Me.tableSummary_gender_count = New Summary_gender_countDataTable()
        Me.Tables.Add(Me.tableSummary_gender_count)
        Me.tableSummary_risk_count = New Summary_risk_countDataTable()
        Me.Tables.Add(Me.tableSummary_risk_count)
        Me.tableSummary_DxType_count = New Summary_DxType_countDataTable()
        Me.Tables.Add(Me.tableSummary_DxType_count)
        Me.tableSummary_disType_count = New Summary_disType_countDataTable()
        Me.Tables.Add(Me.tableSummary_disType_count)
        Me.tableSummary_degreeType_count = New Summary_degreeType_countDataTable()
        Me.Tables.Add(Me.tableSummary_degreeType_count)
        Me.tableSummary_nursery_count = New Summary_nursery_countDataTable()
        Me.Tables.Add(Me.tableSummary_nursery_count)
        Me.tablemethod = New methodDataTable()
        Me.Tables.Add(Me.tablemethod)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("header_criteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tablecriteria.parentNameColumn})
        Me.tablecriteria.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("header_advCriteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tableadvCriteria.parentNameColumn})
        Me.tableadvCriteria.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_riskIndicator", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicator_list.baby_idColumn})
        Me.tableRiskIndicator_list.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_gender_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_gender_count.parentNameColumn})
        Me.tableSummary_gender_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_risk_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_risk_count.parentNameColumn})
        Me.tableSummary_risk_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_DxType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_DxType_count.parentNameColumn})
        Me.tableSummary_DxType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_disType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_disType_count.parentNameColumn})
        Me.tableSummary_disType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_degreeType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_degreeType_count.parentNameColumn})
        Me.tableSummary_degreeType_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_nursery_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_nursery_count.parentNameColumn})
        Me.tableSummary_nursery_count.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("summary_method_desc", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tablemethod.parentNameColumn})
        Me.tablemethod.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationheader_criteria = New Global.System.Data.DataRelation("header_criteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tablecriteria.parentNameColumn}, false)
        Me.relationheader_criteria.Nested = true
        Me.Relations.Add(Me.relationheader_criteria)
        Me.relationheader_advCriteria = New Global.System.Data.DataRelation("header_advCriteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tableadvCriteria.parentNameColumn}, false)
        Me.relationheader_advCriteria.Nested = true
        Me.Relations.Add(Me.relationheader_advCriteria)
        Me.relationbaby_riskIndicator = New Global.System.Data.DataRelation("baby_riskIndicator", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicator_list.baby_idColumn}, false)
        Me.relationbaby_riskIndicator.Nested = true
        Me.Relations.Add(Me.relationbaby_riskIndicator)
        Me.relationsummary_gender_count = New Global.System.Data.DataRelation("summary_gender_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_gender_count.parentNameColumn}, false)
        Me.relationsummary_gender_count.Nested = true
        Me.Relations.Add(Me.relationsummary_gender_count)
        Me.relationsummary_risk_count = New Global.System.Data.DataRelation("summary_risk_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_risk_count.parentNameColumn}, false)
        Me.relationsummary_risk_count.Nested = true
        Me.Relations.Add(Me.relationsummary_risk_count)
        Me.relationsummary_DxType_count = New Global.System.Data.DataRelation("summary_DxType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_DxType_count.parentNameColumn}, false)
        Me.relationsummary_DxType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_DxType_count)
        Me.relationsummary_disType_count = New Global.System.Data.DataRelation("summary_disType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_disType_count.parentNameColumn}, false)
        Me.relationsummary_disType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_disType_count)
        Me.relationsummary_degreeType_count = New Global.System.Data.DataRelation("summary_degreeType_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_degreeType_count.parentNameColumn}, false)
        Me.relationsummary_degreeType_count.Nested = true
        Me.Relations.Add(Me.relationsummary_degreeType_count)
        Me.relationsummary_nursery_count = New Global.System.Data.DataRelation("summary_nursery_count", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tableSummary_nursery_count.parentNameColumn}, false)
        Me.relationsummary_nursery_count.Nested = true
        Me.Relations.Add(Me.relationsummary_nursery_count)
        Me.relationsummary_method_desc = New Global.System.Data.DataRelation("summary_method_desc", New Global.System.Data.DataColumn() {Me.tableSummary.nameColumn}, New Global.System.Data.DataColumn() {Me.tablemethod.parentNameColumn}, false)
        Me.relationsummary_method_desc.Nested = true
        Me.Relations.Add(Me.relationsummary_method_desc)
    End Sub
    
    Private Function ShouldSerializeheader() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeadvCriteria() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeBabyInfo() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeRiskIndicator_list() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_gender_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_risk_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_DxType_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_disType_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_degreeType_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializeSummary_nursery_count() As Boolean
        Return false
    End Function
    
    Private Function ShouldSerializemethod() As Boolean
        Return false
    End Function
    
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
