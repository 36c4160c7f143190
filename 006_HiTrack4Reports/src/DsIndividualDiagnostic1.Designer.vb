'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Partial Class DsIndividualDiagnostic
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
    
    Private tableheader As headerDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private tableadvCriteria As advCriteriaDataTable
    
    Private relationbaby_risk_result As Global.System.Data.DataRelation
    
    Private relationbaby_inp_result As Global.System.Data.DataRelation
    
    Private relationbaby_outp_result As Global.System.Data.DataRelation
    
    Private relationbaby_DxABR_result As Global.System.Data.DataRelation
    
    Private relationbaby_OAE_result As Global.System.Data.DataRelation
    
    Private relationbaby_Tym_result As Global.System.Data.DataRelation
    
    Private relationbaby_Behav_result As Global.System.Data.DataRelation
    
    Private relationbaby_hearingLoss_result As Global.System.Data.DataRelation
    
    Private relationbaby_Amp_result As Global.System.Data.DataRelation
    
    Private relationheader_criteria As Global.System.Data.DataRelation
    
    Private relationheader_advCriteria As Global.System.Data.DataRelation
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("BabyInfo")) is Nothing) Then
                Me.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("RiskIndicators")) is Nothing) Then
                Me.Tables.Add(New RiskIndicatorsDataTable(ds.Tables("RiskIndicators")))
            End If
            If (Not (ds.Tables("InpResult")) is Nothing) Then
                Me.Tables.Add(New InpResultDataTable(ds.Tables("InpResult")))
            End If
            If (Not (ds.Tables("OutpResult")) is Nothing) Then
                Me.Tables.Add(New OutpResultDataTable(ds.Tables("OutpResult")))
            End If
            If (Not (ds.Tables("DxABRResult")) is Nothing) Then
                Me.Tables.Add(New DxABRResultDataTable(ds.Tables("DxABRResult")))
            End If
            If (Not (ds.Tables("OAEResult")) is Nothing) Then
                Me.Tables.Add(New OAEResultDataTable(ds.Tables("OAEResult")))
            End If
            If (Not (ds.Tables("TymResult")) is Nothing) Then
                Me.Tables.Add(New TymResultDataTable(ds.Tables("TymResult")))
            End If
            If (Not (ds.Tables("BehavResult")) is Nothing) Then
                Me.Tables.Add(New BehavResultDataTable(ds.Tables("BehavResult")))
            End If
            If (Not (ds.Tables("HearingLossResult")) is Nothing) Then
                Me.Tables.Add(New HearingLossResultDataTable(ds.Tables("HearingLossResult")))
            End If
            If (Not (ds.Tables("AmplificationResult")) is Nothing) Then
                Me.Tables.Add(New AmplificationResultDataTable(ds.Tables("AmplificationResult")))
            End If
            If (Not (ds.Tables("header")) is Nothing) Then
                Me.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("criteria")) is Nothing) Then
                Me.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("advCriteria")) is Nothing) Then
                Me.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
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
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property RiskIndicators() As RiskIndicatorsDataTable
        Get
            Return Me.tableRiskIndicators
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property InpResult() As InpResultDataTable
        Get
            Return Me.tableInpResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OutpResult() As OutpResultDataTable
        Get
            Return Me.tableOutpResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DxABRResult() As DxABRResultDataTable
        Get
            Return Me.tableDxABRResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OAEResult() As OAEResultDataTable
        Get
            Return Me.tableOAEResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TymResult() As TymResultDataTable
        Get
            Return Me.tableTymResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BehavResult() As BehavResultDataTable
        Get
            Return Me.tableBehavResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HearingLossResult() As HearingLossResultDataTable
        Get
            Return Me.tableHearingLossResult
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AmplificationResult() As AmplificationResultDataTable
        Get
            Return Me.tableAmplificationResult
        End Get
    End Property
    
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
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsIndividualDiagnostic = CType(MyBase.Clone,DsIndividualDiagnostic)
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
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
        ds.ReadXml(reader)
        If (Not (ds.Tables("BabyInfo")) is Nothing) Then
            Me.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
        End If
        If (Not (ds.Tables("RiskIndicators")) is Nothing) Then
            Me.Tables.Add(New RiskIndicatorsDataTable(ds.Tables("RiskIndicators")))
        End If
        If (Not (ds.Tables("InpResult")) is Nothing) Then
            Me.Tables.Add(New InpResultDataTable(ds.Tables("InpResult")))
        End If
        If (Not (ds.Tables("OutpResult")) is Nothing) Then
            Me.Tables.Add(New OutpResultDataTable(ds.Tables("OutpResult")))
        End If
        If (Not (ds.Tables("DxABRResult")) is Nothing) Then
            Me.Tables.Add(New DxABRResultDataTable(ds.Tables("DxABRResult")))
        End If
        If (Not (ds.Tables("OAEResult")) is Nothing) Then
            Me.Tables.Add(New OAEResultDataTable(ds.Tables("OAEResult")))
        End If
        If (Not (ds.Tables("TymResult")) is Nothing) Then
            Me.Tables.Add(New TymResultDataTable(ds.Tables("TymResult")))
        End If
        If (Not (ds.Tables("BehavResult")) is Nothing) Then
            Me.Tables.Add(New BehavResultDataTable(ds.Tables("BehavResult")))
        End If
        If (Not (ds.Tables("HearingLossResult")) is Nothing) Then
            Me.Tables.Add(New HearingLossResultDataTable(ds.Tables("HearingLossResult")))
        End If
        If (Not (ds.Tables("AmplificationResult")) is Nothing) Then
            Me.Tables.Add(New AmplificationResultDataTable(ds.Tables("AmplificationResult")))
        End If
        If (Not (ds.Tables("header")) is Nothing) Then
            Me.Tables.Add(New headerDataTable(ds.Tables("header")))
        End If
        If (Not (ds.Tables("criteria")) is Nothing) Then
            Me.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
        End If
        If (Not (ds.Tables("advCriteria")) is Nothing) Then
            Me.Tables.Add(New advCriteriaDataTable(ds.Tables("advCriteria")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Overloads Sub InitVars()
        Me.tableBabyInfo = CType(Me.Tables("BabyInfo"),BabyInfoDataTable)
        If (Not (Me.tableBabyInfo) is Nothing) Then
            Me.tableBabyInfo.InitVars
        End If
        Me.tableRiskIndicators = CType(Me.Tables("RiskIndicators"),RiskIndicatorsDataTable)
        If (Not (Me.tableRiskIndicators) is Nothing) Then
            Me.tableRiskIndicators.InitVars
        End If
        Me.tableInpResult = CType(Me.Tables("InpResult"),InpResultDataTable)
        If (Not (Me.tableInpResult) is Nothing) Then
            Me.tableInpResult.InitVars
        End If
        Me.tableOutpResult = CType(Me.Tables("OutpResult"),OutpResultDataTable)
        If (Not (Me.tableOutpResult) is Nothing) Then
            Me.tableOutpResult.InitVars
        End If
        Me.tableDxABRResult = CType(Me.Tables("DxABRResult"),DxABRResultDataTable)
        If (Not (Me.tableDxABRResult) is Nothing) Then
            Me.tableDxABRResult.InitVars
        End If
        Me.tableOAEResult = CType(Me.Tables("OAEResult"),OAEResultDataTable)
        If (Not (Me.tableOAEResult) is Nothing) Then
            Me.tableOAEResult.InitVars
        End If
        Me.tableTymResult = CType(Me.Tables("TymResult"),TymResultDataTable)
        If (Not (Me.tableTymResult) is Nothing) Then
            Me.tableTymResult.InitVars
        End If
        Me.tableBehavResult = CType(Me.Tables("BehavResult"),BehavResultDataTable)
        If (Not (Me.tableBehavResult) is Nothing) Then
            Me.tableBehavResult.InitVars
        End If
        Me.tableHearingLossResult = CType(Me.Tables("HearingLossResult"),HearingLossResultDataTable)
        If (Not (Me.tableHearingLossResult) is Nothing) Then
            Me.tableHearingLossResult.InitVars
        End If
        Me.tableAmplificationResult = CType(Me.Tables("AmplificationResult"),AmplificationResultDataTable)
        If (Not (Me.tableAmplificationResult) is Nothing) Then
            Me.tableAmplificationResult.InitVars
        End If
        Me.tableheader = CType(Me.Tables("header"),headerDataTable)
        If (Not (Me.tableheader) is Nothing) Then
            Me.tableheader.InitVars
        End If
        Me.tablecriteria = CType(Me.Tables("criteria"),criteriaDataTable)
        If (Not (Me.tablecriteria) is Nothing) Then
            Me.tablecriteria.InitVars
        End If
        Me.tableadvCriteria = CType(Me.Tables("advCriteria"),advCriteriaDataTable)
        If (Not (Me.tableadvCriteria) is Nothing) Then
            Me.tableadvCriteria.InitVars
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
        Me.relationheader_criteria = Me.Relations("header_criteria")
        Me.relationheader_advCriteria = Me.Relations("header_advCriteria")
    End Sub
    
End Class
