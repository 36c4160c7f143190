Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RecommendedActionRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_status_changed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.date_status_changedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_status_changed' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.date_status_changedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target_date_str() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.target_date_strColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_date_str' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.target_date_strColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.status_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status_code' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.status_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property action_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.action_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'action_type' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.action_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableRecommendedAction.baby_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_name' in table 'RecommendedAction' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommendedAction.baby_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BabyInfo_RecommendedAction")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value,Me.Table.ParentRelations("FK_BabyInfo_RecommendedAction"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isis_PersonNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.is_PersonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setis_PersonNull()
            Me(Me.tableRecommendedAction.is_PersonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isresp_person_idNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.resp_person_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setresp_person_idNull()
            Me(Me.tableRecommendedAction.resp_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isresp_person_FNameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.resp_person_FNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setresp_person_FNameNull()
            Me(Me.tableRecommendedAction.resp_person_FNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isresp_person_LNameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.resp_person_LNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setresp_person_LNameNull()
            Me(Me.tableRecommendedAction.resp_person_LNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isresp_person_nameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.resp_person_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setresp_person_nameNull()
            Me(Me.tableRecommendedAction.resp_person_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismed_person_FNameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.med_person_FNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmed_person_FNameNull()
            Me(Me.tableRecommendedAction.med_person_FNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismed_person_LNameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.med_person_LNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmed_person_LNameNull()
            Me(Me.tableRecommendedAction.med_person_LNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismed_person_nameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.med_person_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmed_person_nameNull()
            Me(Me.tableRecommendedAction.med_person_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrecom_idNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.recom_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrecom_idNull()
            Me(Me.tableRecommendedAction.recom_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismed_person_idNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.med_person_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmed_person_idNull()
            Me(Me.tableRecommendedAction.med_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableRecommendedAction.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconfirm_dateNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.confirm_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconfirm_dateNull()
            Me(Me.tableRecommendedAction.confirm_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrecom_dateNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.recom_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrecom_dateNull()
            Me(Me.tableRecommendedAction.recom_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaction_type_codeNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.action_type_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaction_type_codeNull()
            Me(Me.tableRecommendedAction.action_type_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableRecommendedAction.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshortNotesNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.shortNotesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshortNotesNull()
            Me(Me.tableRecommendedAction.shortNotesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istarget_dyNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.target_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settarget_dyNull()
            Me(Me.tableRecommendedAction.target_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istarget_moNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.target_moColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settarget_moNull()
            Me(Me.tableRecommendedAction.target_moColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istarget_yrNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.target_yrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settarget_yrNull()
            Me(Me.tableRecommendedAction.target_yrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_status_changedNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.date_status_changedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_status_changedNull()
            Me(Me.tableRecommendedAction.date_status_changedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableRecommendedAction.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableRecommendedAction.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istarget_date_strNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.target_date_strColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settarget_date_strNull()
            Me(Me.tableRecommendedAction.target_date_strColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstatus_codeNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.status_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstatus_codeNull()
            Me(Me.tableRecommendedAction.status_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstatusNull()
            Me(Me.tableRecommendedAction.statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaction_typeNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.action_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaction_typeNull()
            Me(Me.tableRecommendedAction.action_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_nameNull() As Boolean
            Return Me.IsNull(Me.tableRecommendedAction.baby_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_nameNull()
            Me(Me.tableRecommendedAction.baby_nameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EarlyInterventionRow
        Inherits Global.System.Data.DataRow
        
        Private tableEarlyIntervention As EarlyInterventionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEarlyIntervention = CType(Me.Table,EarlyInterventionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property with_party_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.with_party_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'with_party_id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.with_party_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_enrolled() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.date_enrolledColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_enrolled' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.date_enrolledColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property service() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.serviceColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'service' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.serviceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activities() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.activitiesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'activities' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.activitiesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.statusColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.status_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status_date' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.status_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'EarlyIntervention' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'EarlyIntervention' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnrolledWithName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.EnrolledWithNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnrolledWithName' in table 'EarlyIntervention' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.EnrolledWithNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.StatusDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusDesc' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.StatusDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.ServiceDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceDesc' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.ServiceDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age_At_Enrollment() As Short
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.Age_At_EnrollmentColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age_At_Enrollment' in table 'EarlyIntervention' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.Age_At_EnrollmentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property private_fund() As String
            Get
                Try 
                    Return CType(Me(Me.tableEarlyIntervention.private_fundColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'private_fund' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.private_fundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FK_BabyInfo_EarlyIntervention")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value,Me.Table.ParentRelations("FK_BabyInfo_EarlyIntervention"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tableEarlyIntervention.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableEarlyIntervention.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iswith_party_idNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.with_party_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setwith_party_idNull()
            Me(Me.tableEarlyIntervention.with_party_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_enrolledNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.date_enrolledColumn)
        End Function
        
    End Class
    
End Class
