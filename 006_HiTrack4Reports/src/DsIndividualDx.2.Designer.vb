Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsIndividualDx"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBabyInfo = New BabyInfoDataTable
        Me.Tables.Add(Me.tableBabyInfo)
        Me.tableRiskIndicators = New RiskIndicatorsDataTable
        Me.Tables.Add(Me.tableRiskIndicators)
        Me.tableInpResult = New InpResultDataTable
        Me.Tables.Add(Me.tableInpResult)
        Me.tableOutpResult = New OutpResultDataTable
        Me.Tables.Add(Me.tableOutpResult)
        Me.tableDxABRResult = New DxABRResultDataTable
        Me.Tables.Add(Me.tableDxABRResult)
        Me.tableOAEResult = New OAEResultDataTable
        Me.Tables.Add(Me.tableOAEResult)
        Me.tableTymResult = New TymResultDataTable
        Me.Tables.Add(Me.tableTymResult)
        Me.tableBehavResult = New BehavResultDataTable
        Me.Tables.Add(Me.tableBehavResult)
        Me.tableHearingLossResult = New HearingLossResultDataTable
        Me.Tables.Add(Me.tableHearingLossResult)
        Me.tableAmplificationResult = New AmplificationResultDataTable
        Me.Tables.Add(Me.tableAmplificationResult)
        Me.tableClassifications = New ClassificationsDataTable
        Me.Tables.Add(Me.tableClassifications)
        Me.tableRecommendedAction = New RecommendedActionDataTable
        Me.Tables.Add(Me.tableRecommendedAction)
        Me.tableEarlyIntervention = New EarlyInterventionDataTable
        Me.Tables.Add(Me.tableEarlyIntervention)
        Me.tableheader = New headerDataTable
        Me.Tables.Add(Me.tableheader)
        Me.tablecriteria = New criteriaDataTable
        Me.Tables.Add(Me.tablecriteria)
        Me.tableadvCriteria = New advCriteriaDataTable
        Me.Tables.Add(Me.tableadvCriteria)
        Me.tableNotes = New NotesDataTable
        Me.Tables.Add(Me.tableNotes)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_risk_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicators.baby_idColumn})
        Me.tableRiskIndicators.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_inp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableInpResult.baby_idColumn})
        Me.tableInpResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_outp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableOutpResult.baby_idColumn})
        Me.tableOutpResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_DxABR_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableDxABRResult.baby_idColumn})
        Me.tableDxABRResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_OAE_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableOAEResult.baby_idColumn})
        Me.tableOAEResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_Tym_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableTymResult.baby_idColumn})
        Me.tableTymResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_Behav_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableBehavResult.baby_idColumn})
        Me.tableBehavResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_hearingLoss_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableHearingLossResult.baby_idColumn})
        Me.tableHearingLossResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("baby_Amp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableAmplificationResult.baby_idColumn})
        Me.tableAmplificationResult.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("BabyInfo_Classifications", New Global.System.Data.DataColumn() {Me.tableBabyInfo.BabyInfo_IdColumn}, New Global.System.Data.DataColumn() {Me.tableClassifications.BabyInfo_IdColumn})
        Me.tableClassifications.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("BabyInfoClassifications", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableClassifications.baby_idColumn})
        Me.tableClassifications.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BabyInfo_RecommendedAction", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableRecommendedAction.baby_idColumn})
        Me.tableRecommendedAction.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        fkc = New Global.System.Data.ForeignKeyConstraint("FK_BabyInfo_EarlyIntervention", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableEarlyIntervention.baby_idColumn})
        Me.tableEarlyIntervention.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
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
        
        fkc = New Global.System.Data.ForeignKeyConstraint("BabyInfoNotes", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableNotes.baby_idColumn})
        Me.tableNotes.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        
        Me.relationbaby_risk_result = New Global.System.Data.DataRelation("baby_risk_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableRiskIndicators.baby_idColumn}, False)
        Me.relationbaby_risk_result.Nested = true
        Me.Relations.Add(Me.relationbaby_risk_result)
        
        Me.relationbaby_inp_result = New Global.System.Data.DataRelation("baby_inp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableInpResult.baby_idColumn}, False)
        Me.relationbaby_inp_result.Nested = true
        Me.Relations.Add(Me.relationbaby_inp_result)
        
        Me.relationbaby_outp_result = New Global.System.Data.DataRelation("baby_outp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableOutpResult.baby_idColumn}, False)
        Me.relationbaby_outp_result.Nested = true
        Me.Relations.Add(Me.relationbaby_outp_result)
        
        Me.relationbaby_DxABR_result = New Global.System.Data.DataRelation("baby_DxABR_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableDxABRResult.baby_idColumn}, False)
        Me.relationbaby_DxABR_result.Nested = true
        Me.Relations.Add(Me.relationbaby_DxABR_result)
        
        Me.relationbaby_OAE_result = New Global.System.Data.DataRelation("baby_OAE_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableOAEResult.baby_idColumn}, False)
        Me.relationbaby_OAE_result.Nested = true
        Me.Relations.Add(Me.relationbaby_OAE_result)
        
        Me.relationbaby_Tym_result = New Global.System.Data.DataRelation("baby_Tym_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableTymResult.baby_idColumn}, False)
        Me.relationbaby_Tym_result.Nested = true
        Me.Relations.Add(Me.relationbaby_Tym_result)
        
        Me.relationbaby_Behav_result = New Global.System.Data.DataRelation("baby_Behav_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableBehavResult.baby_idColumn}, False)
        Me.relationbaby_Behav_result.Nested = true
        Me.Relations.Add(Me.relationbaby_Behav_result)
        
        Me.relationbaby_hearingLoss_result = New Global.System.Data.DataRelation("baby_hearingLoss_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableHearingLossResult.baby_idColumn}, False)
        Me.relationbaby_hearingLoss_result.Nested = true
        Me.Relations.Add(Me.relationbaby_hearingLoss_result)
        
        Me.relationbaby_Amp_result = New Global.System.Data.DataRelation("baby_Amp_result", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableAmplificationResult.baby_idColumn}, False)
        Me.relationbaby_Amp_result.Nested = true
        Me.Relations.Add(Me.relationbaby_Amp_result)
        
        Me.relationBabyInfo_Classifications = New Global.System.Data.DataRelation("BabyInfo_Classifications", New Global.System.Data.DataColumn() {Me.tableBabyInfo.BabyInfo_IdColumn}, New Global.System.Data.DataColumn() {Me.tableClassifications.BabyInfo_IdColumn}, False)
        Me.relationBabyInfo_Classifications.Nested = true
        Me.Relations.Add(Me.relationBabyInfo_Classifications)
        
        Me.relationBabyInfoClassifications = New Global.System.Data.DataRelation("BabyInfoClassifications", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableClassifications.baby_idColumn}, False)
        Me.Relations.Add(Me.relationBabyInfoClassifications)
        
        Me.relationFK_BabyInfo_RecommendedAction = New Global.System.Data.DataRelation("FK_BabyInfo_RecommendedAction", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableRecommendedAction.baby_idColumn}, False)
        Me.relationFK_BabyInfo_RecommendedAction.Nested = true
        Me.Relations.Add(Me.relationFK_BabyInfo_RecommendedAction)
        
        Me.relationFK_BabyInfo_EarlyIntervention = New Global.System.Data.DataRelation("FK_BabyInfo_EarlyIntervention", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableEarlyIntervention.baby_idColumn}, False)
        Me.relationFK_BabyInfo_EarlyIntervention.Nested = true
        Me.Relations.Add(Me.relationFK_BabyInfo_EarlyIntervention)
        
        Me.relationheader_criteria = New Global.System.Data.DataRelation("header_criteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tablecriteria.parentNameColumn}, False)
        Me.relationheader_criteria.Nested = true
        Me.Relations.Add(Me.relationheader_criteria)
        
        Me.relationheader_advCriteria = New Global.System.Data.DataRelation("header_advCriteria", New Global.System.Data.DataColumn() {Me.tableheader.nameColumn}, New Global.System.Data.DataColumn() {Me.tableadvCriteria.parentNameColumn}, False)
        Me.relationheader_advCriteria.Nested = true
        Me.Relations.Add(Me.relationheader_advCriteria)
        
        Me.relationBabyInfoNotes = New Global.System.Data.DataRelation("BabyInfoNotes", New Global.System.Data.DataColumn() {Me.tableBabyInfo.baby_idColumn}, New Global.System.Data.DataColumn() {Me.tableNotes.baby_idColumn}, False)
        Me.Relations.Add(Me.relationBabyInfoNotes)
        
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBabyInfo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRiskIndicators() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeInpResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOutpResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDxABRResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeOAEResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTymResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBehavResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHearingLossResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAmplificationResult() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeClassifications() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRecommendedAction() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEarlyIntervention() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeheader() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeadvCriteria() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNotes() As Boolean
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
        Dim ds As DsIndividualDx = New DsIndividualDx()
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBabyInfo_Id As Global.System.Data.DataColumn
        
        Private columnbaby_last_name As Global.System.Data.DataColumn
        
        Private columnbaby_first_name As Global.System.Data.DataColumn
        
        Private columnbirth_date As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnPC_id As Global.System.Data.DataColumn
        
        Private columnPC_last_name As Global.System.Data.DataColumn
        
        Private columnPC_first_name As Global.System.Data.DataColumn
        
        Private columnPC_ph_number As Global.System.Data.DataColumn
        
        Private columnPC_line_1 As Global.System.Data.DataColumn
        
        Private columnPC_line_2 As Global.System.Data.DataColumn
        
        Private columnPC_line_3 As Global.System.Data.DataColumn
        
        Private columnPC_city As Global.System.Data.DataColumn
        
        Private columnPC_state As Global.System.Data.DataColumn
        
        Private columnPC_zip As Global.System.Data.DataColumn
        
        Private columnPC_language As Global.System.Data.DataColumn
        
        Private columnAge_in_weeks As Global.System.Data.DataColumn
        
        Private columnPhysician_id As Global.System.Data.DataColumn
        
        Private columnPhysician_last_name As Global.System.Data.DataColumn
        
        Private columnPhysician_first_name As Global.System.Data.DataColumn
        
        Private columnbirth_facility_name As Global.System.Data.DataColumn
        
        Private columnnursery As Global.System.Data.DataColumn
        
        Private columnbaby_race As Global.System.Data.DataColumn
        
        Private columnICU_days As Global.System.Data.DataColumn
        
        Private columnbaby_tracking_status As Global.System.Data.DataColumn
        
        Private columnIDNumber As Global.System.Data.DataColumn
        
        Private columnbrn As Global.System.Data.DataColumn
        
        Private columnrelationship As Global.System.Data.DataColumn
        
        Private columnPhysician_ph_number As Global.System.Data.DataColumn
        
        Private columnPhysician_line_1 As Global.System.Data.DataColumn
        
        Private columnPhysician_line_2 As Global.System.Data.DataColumn
        
        Private columnPhysician_line_3 As Global.System.Data.DataColumn
        
        Private columnPhysician_city As Global.System.Data.DataColumn
        
        Private columnPhysician_state As Global.System.Data.DataColumn
        
        Private columnPhysician_zip As Global.System.Data.DataColumn
        
        Public Event BabyInfoRowChanging As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowChanged As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowDeleting As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowDeleted As BabyInfoRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BabyInfo"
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
        Public ReadOnly Property BabyInfo_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBabyInfo_Id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_last_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_first_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_last_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_first_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_ph_numberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_ph_number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_line_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_line_1
            End Get
        End Property
        
    End Class
    
End Class
