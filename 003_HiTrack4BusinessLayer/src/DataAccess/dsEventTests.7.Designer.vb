Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet
    
    Partial Public Class procEventListAllForBabyRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property medical_person_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.medical_person_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'medical_person_id' in table 'procEventListAllForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.medical_person_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_status_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.event_status_codeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_status_code' in table 'procEventListAllForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.event_status_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_stage_code() As System.Guid
            Get
                Return CType(Me(Me.tableprocEventListAllForBaby.baby_stage_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.baby_stage_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery_level_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.nursery_level_codeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'procEventListAllForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.nursery_level_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.event_dateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_date' in table 'procEventListAllForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.event_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procEventListAllForBaby' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListAllForBaby.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procEventListAllForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property predischarge() As String
            Get
                Return CType(Me(Me.tableprocEventListAllForBaby.predischargeColumn),String)
            End Get
            Set
                Me(Me.tableprocEventListAllForBaby.predischargeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EventStatusRow() As EventStatusRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("EventStatusprocEventListAllForBaby")),EventStatusRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("EventStatusprocEventListAllForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EventStageRow() As EventStageRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("EventStageprocEventListAllForBaby")),EventStageRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("EventStageprocEventListAllForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FacilityRow() As FacilityRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("FacilityprocEventListAllForBaby")),FacilityRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("FacilityprocEventListAllForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vwPersonFullRow() As vwPersonFullRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("vwPersonFullprocEventListAllForBaby")),vwPersonFullRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("vwPersonFullprocEventListAllForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismedical_person_idNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.medical_person_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmedical_person_idNull()
            Me(Me.tableprocEventListAllForBaby.medical_person_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_status_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.event_status_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_status_codeNull()
            Me(Me.tableprocEventListAllForBaby.event_status_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnursery_level_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.nursery_level_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnursery_level_codeNull()
            Me(Me.tableprocEventListAllForBaby.nursery_level_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_dateNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.event_dateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_dateNull()
            Me(Me.tableprocEventListAllForBaby.event_dateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocEventListAllForBaby.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListAllForBaby.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocEventListAllForBaby.change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocTestListForBabyRows() As procTestListForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("procEventListAllForBabyprocTestListForBaby")),procTestListForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procTestListForBabyRow
        Inherits System.Data.DataRow
        
        Private tableprocTestListForBaby As procTestListForBabyDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocTestListForBaby = CType(Me.Table,procTestListForBabyDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.IDColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_id() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.event_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.test_typeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property screener_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.screener_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'screener_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.screener_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.earColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ear' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.earColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property result() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.resultColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.resultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_invalidColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_invalid' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_invalidColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reason_for_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.reason_for_invalidColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'reason_for_invalid' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.reason_for_invalidColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_vs_tone() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.click_vs_toneColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'click_vs_tone' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.click_vs_toneColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.conductionColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'conduction' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.conductionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'procTestListForBaby' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property equip_test_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.equip_test_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'equip_test_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.equip_test_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property merge_source_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.merge_source_idColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_source_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.merge_source_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_dateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_date' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property procEventListAllForBabyRow() As procEventListAllForBabyRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("procEventListAllForBabyprocTestListForBaby")),procEventListAllForBabyRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("procEventListAllForBabyprocTestListForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vwPersonFullRow() As vwPersonFullRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("vwPersonFullprocTestListForBaby")),vwPersonFullRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("vwPersonFullprocTestListForBaby"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isscreener_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.screener_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setscreener_idNull()
            Me(Me.tableprocTestListForBaby.screener_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.earColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableprocTestListForBaby.earColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_invalidNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_invalidColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_invalidNull()
            Me(Me.tableprocTestListForBaby.test_invalidColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreason_for_invalidNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.reason_for_invalidColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreason_for_invalidNull()
            Me(Me.tableprocTestListForBaby.reason_for_invalidColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_vs_toneNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.click_vs_toneColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_toneNull()
            Me(Me.tableprocTestListForBaby.click_vs_toneColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsconductionNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.conductionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetconductionNull()
            Me(Me.tableprocTestListForBaby.conductionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isequip_test_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.equip_test_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setequip_test_idNull()
            Me(Me.tableprocTestListForBaby.equip_test_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismerge_source_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.merge_source_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmerge_source_idNull()
            Me(Me.tableprocTestListForBaby.merge_source_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_dateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableprocTestListForBaby.test_dateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocTestListForBaby.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocTestListForBaby.change_user_idColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class vwPersonFullRow
        Inherits System.Data.DataRow
        
        Private tablevwPersonFull As vwPersonFullDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevwPersonFull = CType(Me.Table,vwPersonFullDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tablevwPersonFull.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tablevwPersonFull.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ScreenerName() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwPersonFull.ScreenerNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ScreenerName' in table 'vwPersonFull' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwPersonFull.ScreenerNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScreenerNameNull() As Boolean
            Return Me.IsNull(Me.tablevwPersonFull.ScreenerNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScreenerNameNull()
            Me(Me.tablevwPersonFull.ScreenerNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocTestListForBabyRows() As procTestListForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("vwPersonFullprocTestListForBaby")),procTestListForBabyRow())
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocEventListAllForBabyRows() As procEventListAllForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("vwPersonFullprocEventListAllForBaby")),procEventListAllForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EventStatusRow
        Inherits System.Data.DataRow
        
        Private tableEventStatus As EventStatusDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEventStatus = CType(Me.Table,EventStatusDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableEventStatus.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEventStatus.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableEventStatus.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableEventStatus.descriptionColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
