Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet

    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_last_nameNull()
            Me(Me.tableBabyInfo.baby_last_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_first_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_first_nameNull()
            Me(Me.tableBabyInfo.baby_first_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbirth_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_dateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbirth_dateNull()
            Me(Me.tableBabyInfo.birth_dateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_idNull()
            Me(Me.tableBabyInfo.baby_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_idNull()
            Me(Me.tableBabyInfo.PC_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_last_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_last_nameNull()
            Me(Me.tableBabyInfo.PC_last_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_first_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_first_nameNull()
            Me(Me.tableBabyInfo.PC_first_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_ph_numberNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_ph_numberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_ph_numberNull()
            Me(Me.tableBabyInfo.PC_ph_numberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_line_1Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_line_1Null()
            Me(Me.tableBabyInfo.PC_line_1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_line_2Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_line_2Null()
            Me(Me.tableBabyInfo.PC_line_2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_line_3Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_line_3Null()
            Me(Me.tableBabyInfo.PC_line_3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_cityNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_cityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_cityNull()
            Me(Me.tableBabyInfo.PC_cityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_stateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_stateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_stateNull()
            Me(Me.tableBabyInfo.PC_stateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_zipNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_zipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_zipNull()
            Me(Me.tableBabyInfo.PC_zipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPC_languageNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_languageColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPC_languageNull()
            Me(Me.tableBabyInfo.PC_languageColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAge_in_weeksNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Age_in_weeksColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAge_in_weeksNull()
            Me(Me.tableBabyInfo.Age_in_weeksColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_idNull()
            Me(Me.tableBabyInfo.Physician_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_last_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_last_nameNull()
            Me(Me.tableBabyInfo.Physician_last_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_first_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_first_nameNull()
            Me(Me.tableBabyInfo.Physician_first_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbirth_facility_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_facility_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbirth_facility_nameNull()
            Me(Me.tableBabyInfo.birth_facility_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsnurseryNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.nurseryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetnurseryNull()
            Me(Me.tableBabyInfo.nurseryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_raceNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_raceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_raceNull()
            Me(Me.tableBabyInfo.baby_raceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsICU_daysNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.ICU_daysColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetICU_daysNull()
            Me(Me.tableBabyInfo.ICU_daysColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_tracking_statusNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_tracking_statusColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_tracking_statusNull()
            Me(Me.tableBabyInfo.baby_tracking_statusColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIDNumberNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.IDNumberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIDNumberNull()
            Me(Me.tableBabyInfo.IDNumberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsbrnNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.brnColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetbrnNull()
            Me(Me.tableBabyInfo.brnColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrelationshipNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.relationshipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrelationshipNull()
            Me(Me.tableBabyInfo.relationshipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_ph_numberNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_ph_numberColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_ph_numberNull()
            Me(Me.tableBabyInfo.Physician_ph_numberColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_line_1Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_line_1Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_line_1Null()
            Me(Me.tableBabyInfo.Physician_line_1Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_line_2Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_line_2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_line_2Null()
            Me(Me.tableBabyInfo.Physician_line_2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_line_3Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_line_3Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_line_3Null()
            Me(Me.tableBabyInfo.Physician_line_3Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_cityNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_cityColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_cityNull()
            Me(Me.tableBabyInfo.Physician_cityColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_stateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_stateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_stateNull()
            Me(Me.tableBabyInfo.Physician_stateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPhysician_zipNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_zipColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPhysician_zipNull()
            Me(Me.tableBabyInfo.Physician_zipColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetRiskIndicatorsRows() As RiskIndicatorsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_risk_result")), RiskIndicatorsRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetInpResultRows() As InpResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_inp_result")), InpResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetOutpResultRows() As OutpResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_outp_result")), OutpResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetDxABRResultRows() As DxABRResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_DxABR_result")), DxABRResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetOAEResultRows() As OAEResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_OAE_result")), OAEResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetTymResultRows() As TymResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_Tym_result")), TymResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetBehavResultRows() As BehavResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_Behav_result")), BehavResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetHearingLossResultRows() As HearingLossResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_hearingLoss_result")), HearingLossResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetAmplificationResultRows() As AmplificationResultRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("baby_Amp_result")), AmplificationResultRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetClassificationsRowsByBabyInfo_Classifications() As ClassificationsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BabyInfo_Classifications")), ClassificationsRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetRecommendedActionRows() As RecommendedActionRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_BabyInfo_RecommendedAction")), RecommendedActionRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetEarlyInterventionRows() As EarlyInterventionRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("FK_BabyInfo_EarlyIntervention")), EarlyInterventionRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetNotesRows() As NotesRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BabyInfoNotes")), NotesRow())
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GetClassificationsRowsByBabyInfoClassifications() As ClassificationsRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BabyInfoClassifications")), ClassificationsRow())
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class RiskIndicatorsRow
        Inherits Global.System.Data.DataRow

        Private tableRiskIndicators As RiskIndicatorsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRiskIndicators = CType(Me.Table, RiskIndicatorsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property baby_id() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableRiskIndicators.baby_idColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'RiskIndicators' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableRiskIndicators.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property indicator_id() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableRiskIndicators.indicator_idColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'indicator_id' in table 'RiskIndicators' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableRiskIndicators.indicator_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property indicator_label() As String
            Get
                Try
                    Return CType(Me(Me.tableRiskIndicators.indicator_labelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'indicator_label' in table 'RiskIndicators' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRiskIndicators.indicator_labelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property result() As String
            Get
                Try
                    Return CType(Me(Me.tableRiskIndicators.resultColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'result' in table 'RiskIndicators' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableRiskIndicators.resultColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_risk_result")), BabyInfoRow)
            End Get
            Set(ByVal value As BabyInfoRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_risk_result"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicators.baby_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_idNull()
            Me(Me.tableRiskIndicators.baby_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isindicator_idNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicators.indicator_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setindicator_idNull()
            Me(Me.tableRiskIndicators.indicator_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isindicator_labelNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicators.indicator_labelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setindicator_labelNull()
            Me(Me.tableRiskIndicators.indicator_labelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsresultNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicators.resultColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetresultNull()
            Me(Me.tableRiskIndicators.resultColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class InpResultRow
        Inherits Global.System.Data.DataRow

        Private tableInpResult As InpResultDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInpResult = CType(Me.Table, InpResultDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property baby_id() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableInpResult.baby_idColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableInpResult.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ear() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.earColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.earColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ear_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.ear_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.ear_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property test_date() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.test_dateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.test_dateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property test_result_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.test_result_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_result_desc' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.test_result_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property test_type_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.test_type_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.test_type_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property facility_name() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.facility_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.facility_nameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Tester_FullName() As String
            Get
                Try
                    Return CType(Me(Me.tableInpResult.Tester_FullNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableInpResult.Tester_FullNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try
                    Return CType(Me(Me.tableInpResult.tymp_probe_frequencyColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableInpResult.tymp_probe_frequencyColumn) = value
            End Set
        End Property

    End Class

End Class
