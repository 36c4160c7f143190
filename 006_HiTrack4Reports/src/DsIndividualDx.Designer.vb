'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsIndividualDx"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Private tableBabyInfo As BabyInfoDataTable
    
    Private tableRiskIndicators As RiskIndicatorsDataTable
    
    Private tableInpResult As InpResultDataTable
    
    Private tableOutpResult As OutpResultDataTable
    
    Private tableDxABRResult As DxABRResultDataTable
    
    Private tableOAEResult As OAEResultDataTable
    
    Private tableTymResult As TymResultDataTable
    
    Private tableBehavResult As BehavResultDataTable
    
    Private tableHearingLossResult As HearingLossResultDataTable
    
    Private tableAmplificationResult As AmplificationResultDataTable
    
    Private tableClassifications As ClassificationsDataTable
    
    Private tableRecommendedAction As RecommendedActionDataTable
    
    Private tableEarlyIntervention As EarlyInterventionDataTable
    
    Private tableheader As headerDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private tableadvCriteria As advCriteriaDataTable
    
    Private tableNotes As NotesDataTable
    
    Private relationbaby_risk_result As Global.System.Data.DataRelation
    
    Private relationbaby_inp_result As Global.System.Data.DataRelation
    
    Private relationbaby_outp_result As Global.System.Data.DataRelation
    
    Private relationbaby_DxABR_result As Global.System.Data.DataRelation
    
    Private relationbaby_OAE_result As Global.System.Data.DataRelation
    
    Private relationbaby_Tym_result As Global.System.Data.DataRelation
    
    Private relationbaby_Behav_result As Global.System.Data.DataRelation
    
    Private relationbaby_hearingLoss_result As Global.System.Data.DataRelation
    
    Private relationbaby_Amp_result As Global.System.Data.DataRelation
    
    Private relationBabyInfo_Classifications As Global.System.Data.DataRelation
    
    Private relationBabyInfoClassifications As Global.System.Data.DataRelation
    
    Private relationFK_BabyInfo_RecommendedAction As Global.System.Data.DataRelation
    
    Private relationFK_BabyInfo_EarlyIntervention As Global.System.Data.DataRelation
    
    Private relationheader_criteria As Global.System.Data.DataRelation
    
    Private relationheader_advCriteria As Global.System.Data.DataRelation
    
    Private relationBabyInfoNotes As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicators")) Is Nothing) Then
                MyBase.Tables.Add(New RiskIndicatorsDataTable(ds.Tables("RiskIndicators")))
            End If
            If (Not (ds.Tables("InpResult")) Is Nothing) Then
                MyBase.Tables.Add(New InpResultDataTable(ds.Tables("InpResult")))
            End If
            If (Not (ds.Tables("OutpResult")) Is Nothing) Then
                MyBase.Tables.Add(New OutpResultDataTable(ds.Tables("OutpResult")))
            End If
            If (Not (ds.Tables("DxABRResult")) Is Nothing) Then
                MyBase.Tables.Add(New DxABRResultDataTable(ds.Tables("DxABRResult")))
            End If
            If (Not (ds.Tables("OAEResult")) Is Nothing) Then
                MyBase.Tables.Add(New OAEResultDataTable(ds.Tables("OAEResult")))
            End If
            If (Not (ds.Tables("TymResult")) Is Nothing) Then
                MyBase.Tables.Add(New TymResultDataTable(ds.Tables("TymResult")))
            End If
            If (Not (ds.Tables("BehavResult")) Is Nothing) Then
                MyBase.Tables.Add(New BehavResultDataTable(ds.Tables("BehavResult")))
            End If
            If (Not (ds.Tables("HearingLossResult")) Is Nothing) Then
                MyBase.Tables.Add(New HearingLossResultDataTable(ds.Tables("HearingLossResult")))
            End If
            If (Not (ds.Tables("AmplificationResult")) Is Nothing) Then
                MyBase.Tables.Add(New AmplificationResultDataTable(ds.Tables("AmplificationResult")))
            End If
            If (Not (ds.Tables("Classifications")) Is Nothing) Then
                MyBase.Tables.Add(New ClassificationsDataTable(ds.Tables("Classifications")))
            End If
            If (Not (ds.Tables("RecommendedAction")) Is Nothing) Then
                MyBase.Tables.Add(New RecommendedActionDataTable(ds.Tables("RecommendedAction")))
            End If
            If (Not (ds.Tables("EarlyIntervention")) Is Nothing) Then
                MyBase.Tables.Add(New EarlyInterventionDataTable(ds.Tables("EarlyIntervention")))
            End If
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("advCriteria")) Is Nothing) Then
                MyBase.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
            End If
            If (Not (ds.Tables("Notes")) Is Nothing) Then
                MyBase.Tables.Add(New NotesDataTable(ds.Tables("Notes")))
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
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskIndicators() As RiskIndicatorsDataTable
        Get
            Return Me.tableRiskIndicators
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InpResult() As InpResultDataTable
        Get
            Return Me.tableInpResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OutpResult() As OutpResultDataTable
        Get
            Return Me.tableOutpResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DxABRResult() As DxABRResultDataTable
        Get
            Return Me.tableDxABRResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OAEResult() As OAEResultDataTable
        Get
            Return Me.tableOAEResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TymResult() As TymResultDataTable
        Get
            Return Me.tableTymResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BehavResult() As BehavResultDataTable
        Get
            Return Me.tableBehavResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HearingLossResult() As HearingLossResultDataTable
        Get
            Return Me.tableHearingLossResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AmplificationResult() As AmplificationResultDataTable
        Get
            Return Me.tableAmplificationResult
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Classifications() As ClassificationsDataTable
        Get
            Return Me.tableClassifications
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RecommendedAction() As RecommendedActionDataTable
        Get
            Return Me.tableRecommendedAction
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EarlyIntervention() As EarlyInterventionDataTable
        Get
            Return Me.tableEarlyIntervention
        End Get
    End Property
    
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
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property advCriteria() As advCriteriaDataTable
        Get
            Return Me.tableadvCriteria
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Notes() As NotesDataTable
        Get
            Return Me.tableNotes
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
        Dim cln As DsIndividualDx = CType(MyBase.Clone,DsIndividualDx)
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
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicators")) Is Nothing) Then
                MyBase.Tables.Add(New RiskIndicatorsDataTable(ds.Tables("RiskIndicators")))
            End If
            If (Not (ds.Tables("InpResult")) Is Nothing) Then
                MyBase.Tables.Add(New InpResultDataTable(ds.Tables("InpResult")))
            End If
            If (Not (ds.Tables("OutpResult")) Is Nothing) Then
                MyBase.Tables.Add(New OutpResultDataTable(ds.Tables("OutpResult")))
            End If
            If (Not (ds.Tables("DxABRResult")) Is Nothing) Then
                MyBase.Tables.Add(New DxABRResultDataTable(ds.Tables("DxABRResult")))
            End If
            If (Not (ds.Tables("OAEResult")) Is Nothing) Then
                MyBase.Tables.Add(New OAEResultDataTable(ds.Tables("OAEResult")))
            End If
            If (Not (ds.Tables("TymResult")) Is Nothing) Then
                MyBase.Tables.Add(New TymResultDataTable(ds.Tables("TymResult")))
            End If
            If (Not (ds.Tables("BehavResult")) Is Nothing) Then
                MyBase.Tables.Add(New BehavResultDataTable(ds.Tables("BehavResult")))
            End If
            If (Not (ds.Tables("HearingLossResult")) Is Nothing) Then
                MyBase.Tables.Add(New HearingLossResultDataTable(ds.Tables("HearingLossResult")))
            End If
            If (Not (ds.Tables("AmplificationResult")) Is Nothing) Then
                MyBase.Tables.Add(New AmplificationResultDataTable(ds.Tables("AmplificationResult")))
            End If
            If (Not (ds.Tables("Classifications")) Is Nothing) Then
                MyBase.Tables.Add(New ClassificationsDataTable(ds.Tables("Classifications")))
            End If
            If (Not (ds.Tables("RecommendedAction")) Is Nothing) Then
                MyBase.Tables.Add(New RecommendedActionDataTable(ds.Tables("RecommendedAction")))
            End If
            If (Not (ds.Tables("EarlyIntervention")) Is Nothing) Then
                MyBase.Tables.Add(New EarlyInterventionDataTable(ds.Tables("EarlyIntervention")))
            End If
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("advCriteria")) Is Nothing) Then
                MyBase.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
            End If
            If (Not (ds.Tables("Notes")) Is Nothing) Then
                MyBase.Tables.Add(New NotesDataTable(ds.Tables("Notes")))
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
        Me.tableBabyInfo = CType(MyBase.Tables("BabyInfo"),BabyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBabyInfo) Is Nothing) Then
                Me.tableBabyInfo.InitVars
            End If
        End If
        Me.tableRiskIndicators = CType(MyBase.Tables("RiskIndicators"),RiskIndicatorsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRiskIndicators) Is Nothing) Then
                Me.tableRiskIndicators.InitVars
            End If
        End If
        Me.tableInpResult = CType(MyBase.Tables("InpResult"),InpResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableInpResult) Is Nothing) Then
                Me.tableInpResult.InitVars
            End If
        End If
        Me.tableOutpResult = CType(MyBase.Tables("OutpResult"),OutpResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOutpResult) Is Nothing) Then
                Me.tableOutpResult.InitVars
            End If
        End If
        Me.tableDxABRResult = CType(MyBase.Tables("DxABRResult"),DxABRResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDxABRResult) Is Nothing) Then
                Me.tableDxABRResult.InitVars
            End If
        End If
        Me.tableOAEResult = CType(MyBase.Tables("OAEResult"),OAEResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableOAEResult) Is Nothing) Then
                Me.tableOAEResult.InitVars
            End If
        End If
        Me.tableTymResult = CType(MyBase.Tables("TymResult"),TymResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTymResult) Is Nothing) Then
                Me.tableTymResult.InitVars
            End If
        End If
        Me.tableBehavResult = CType(MyBase.Tables("BehavResult"),BehavResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBehavResult) Is Nothing) Then
                Me.tableBehavResult.InitVars
            End If
        End If
        Me.tableHearingLossResult = CType(MyBase.Tables("HearingLossResult"),HearingLossResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearingLossResult) Is Nothing) Then
                Me.tableHearingLossResult.InitVars
            End If
        End If
        Me.tableAmplificationResult = CType(MyBase.Tables("AmplificationResult"),AmplificationResultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAmplificationResult) Is Nothing) Then
                Me.tableAmplificationResult.InitVars
            End If
        End If
        Me.tableClassifications = CType(MyBase.Tables("Classifications"),ClassificationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableClassifications) Is Nothing) Then
                Me.tableClassifications.InitVars
            End If
        End If
        Me.tableRecommendedAction = CType(MyBase.Tables("RecommendedAction"),RecommendedActionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecommendedAction) Is Nothing) Then
                Me.tableRecommendedAction.InitVars
            End If
        End If
        Me.tableEarlyIntervention = CType(MyBase.Tables("EarlyIntervention"),EarlyInterventionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEarlyIntervention) Is Nothing) Then
                Me.tableEarlyIntervention.InitVars
            End If
        End If
        Me.tableheader = CType(MyBase.Tables("header"),headerDataTable)
        If (initTable = true) Then
            If (Not (Me.tableheader) Is Nothing) Then
                Me.tableheader.InitVars
            End If
        End If
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
        Me.tableadvCriteria = CType(MyBase.Tables("advCriteria"),advCriteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableadvCriteria) Is Nothing) Then
                Me.tableadvCriteria.InitVars
            End If
        End If
        Me.tableNotes = CType(MyBase.Tables("Notes"),NotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNotes) Is Nothing) Then
                Me.tableNotes.InitVars
            End If
        End If
        Me.relationbaby_risk_result = Me.Relations("baby_risk_result")
        Me.relationbaby_inp_result = Me.Relations("baby_inp_result")
        Me.relationbaby_outp_result = Me.Relations("baby_outp_result")
        Me.relationbaby_DxABR_result = Me.Relations("baby_DxABR_result")
        Me.relationbaby_OAE_result = Me.Relations("baby_OAE_result")
        Me.relationbaby_Tym_result = Me.Relations("baby_Tym_result")
        Me.relationbaby_Behav_result = Me.Relations("baby_Behav_result")
        Me.relationbaby_hearingLoss_result = Me.Relations("baby_hearingLoss_result")
        Me.relationbaby_Amp_result = Me.Relations("baby_Amp_result")
        Me.relationBabyInfo_Classifications = Me.Relations("BabyInfo_Classifications")
        Me.relationBabyInfoClassifications = Me.Relations("BabyInfoClassifications")
        Me.relationFK_BabyInfo_RecommendedAction = Me.Relations("FK_BabyInfo_RecommendedAction")
        Me.relationFK_BabyInfo_EarlyIntervention = Me.Relations("FK_BabyInfo_EarlyIntervention")
        Me.relationheader_criteria = Me.Relations("header_criteria")
        Me.relationheader_advCriteria = Me.Relations("header_advCriteria")
        Me.relationBabyInfoNotes = Me.Relations("BabyInfoNotes")
    End Sub
    
End Class
