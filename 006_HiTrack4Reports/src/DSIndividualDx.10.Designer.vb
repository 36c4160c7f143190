Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class HearingLossResultRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableHearingLossResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDegree_of_LossNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.Degree_of_LossColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDegree_of_LossNull()
            Me(Me.tableHearingLossResult.Degree_of_LossColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDisposition_TypeNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.Disposition_TypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDisposition_TypeNull()
            Me(Me.tableHearingLossResult.Disposition_TypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_confirmedNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.date_confirmedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_confirmedNull()
            Me(Me.tableHearingLossResult.date_confirmedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_confirmed_strNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.date_confirmed_strColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_confirmed_strNull()
            Me(Me.tableHearingLossResult.date_confirmed_strColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsaudiologistNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.audiologistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetaudiologistNull()
            Me(Me.tableHearingLossResult.audiologistColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AmplificationResultRow
        Inherits Global.System.Data.DataRow
        
        Private tableAmplificationResult As AmplificationResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAmplificationResult = CType(Me.Table,AmplificationResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property type() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property style() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.styleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'style' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.styleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_fitted() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.date_fittedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_fitted' in table 'AmplificationResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.date_fittedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fitter_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAmplificationResult.fitter_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fitter_name' in table 'AmplificationResult' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableAmplificationResult.fitter_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_Amp_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_Amp_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableAmplificationResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableAmplificationResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableAmplificationResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstypeNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettypeNull()
            Me(Me.tableAmplificationResult.typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstyleNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.styleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstyleNull()
            Me(Me.tableAmplificationResult.styleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_fittedNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.date_fittedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_fittedNull()
            Me(Me.tableAmplificationResult.date_fittedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfitter_nameNull() As Boolean
            Return Me.IsNull(Me.tableAmplificationResult.fitter_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfitter_nameNull()
            Me(Me.tableAmplificationResult.fitter_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ClassificationsRow
        Inherits Global.System.Data.DataRow
        
        Private tableClassifications As ClassificationsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableClassifications = CType(Me.Table,ClassificationsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfo_Id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableClassifications.BabyInfo_IdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BabyInfo_Id' in table 'Classifications' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClassifications.BabyInfo_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableClassifications.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'Classifications' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClassifications.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property label() As String
            Get
                Try 
                    Return CType(Me(Me.tableClassifications.labelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'label' in table 'Classifications' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClassifications.labelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableClassifications.stage_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'Classifications' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableClassifications.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRowByBabyInfo_Classifications() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BabyInfo_Classifications")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BabyInfo_Classifications"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRowByBabyInfoClassifications() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BabyInfoClassifications")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("BabyInfoClassifications"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBabyInfo_IdNull() As Boolean
            Return Me.IsNull(Me.tableClassifications.BabyInfo_IdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBabyInfo_IdNull()
            Me(Me.tableClassifications.BabyInfo_IdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableClassifications.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableClassifications.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslabelNull() As Boolean
            Return Me.IsNull(Me.tableClassifications.labelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlabelNull()
            Me(Me.tableClassifications.labelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableClassifications.stage_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage_codeNull()
            Me(Me.tableClassifications.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class RecommendedActionRow
        Inherits Global.System.Data.DataRow
        
        Private tableRecommendedAction As RecommendedActionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRecommendedAction = CType(Me.Table,RecommendedActionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property is_Person() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.is_PersonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'is_Person' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.is_PersonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resp_person_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.resp_person_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_person_id' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.resp_person_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resp_person_FName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.resp_person_FNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_person_FName' in table 'RecommendedAction' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.resp_person_FNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resp_person_LName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.resp_person_LNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_person_LName' in table 'RecommendedAction' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.resp_person_LNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resp_person_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.resp_person_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resp_person_name' in table 'RecommendedAction' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.resp_person_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property med_person_FName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.med_person_FNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'med_person_FName' in table 'RecommendedAction' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.med_person_FNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property med_person_LName() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.med_person_LNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'med_person_LName' in table 'RecommendedAction' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.med_person_LNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property med_person_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.med_person_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'med_person_name' in table 'RecommendedAction' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.med_person_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recom_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.recom_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'recom_id' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.recom_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property med_person_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.med_person_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'med_person_id' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.med_person_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confirm_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.confirm_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirm_date' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.confirm_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recom_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.recom_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'recom_date' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.recom_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property action_type_code() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.action_type_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'action_type_code' in table 'RecommendedAction' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.action_type_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property shortNotes() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.shortNotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shortNotes' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.shortNotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target_dy() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.target_dyColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_dy' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.target_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target_mo() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.target_moColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_mo' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.target_moColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target_yr() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.target_yrColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_yr' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.target_yrColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
