Option Strict Off
Option Explicit On


Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet
    
    Partial Public Class procTestListForBabyRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_desc() As String
            Get
                Return CType(Me(Me.tableprocTestListForBaby.test_type_descColumn),String)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_type_descColumn) = value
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
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.Tester_FullNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'procTestListForBaby' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.Tester_FullNameColumn) = value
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
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.ear_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ear_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.ear_descColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property result() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.resultColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'result' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.resultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Test_Result_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.Test_Result_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Test_Result_desc' in table 'procTestListForBaby' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.Test_Result_descColumn) = value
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
                    Throw New System.Data.StrongTypingException("The value for column 'reason_for_invalid' in table 'procTestListForBaby' is DBNul"& _ 
                            "l.", e)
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
        Public Property click_vs_tone_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'click_vs_tone_desc' in table 'procTestListForBaby' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.conductionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'conduction' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.conductionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.conduction_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'conduction_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.conduction_descColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'procTestListForBaby' is DBNu"& _ 
                            "ll.", e)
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
        Public Property EquipmentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.EquipmentNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'EquipmentName' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.EquipmentNameColumn) = value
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
        Public Property test_change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_change_user_id' in table 'procTestListForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'test_change_datetime' in table 'procTestListForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.facility_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableprocTestListForBaby.facility_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEHDI_Stage_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.EHDI_Stage_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEHDI_Stage_descNull()
            Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnursery_level_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.nursery_level_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnursery_level_codeNull()
            Me(Me.tableprocTestListForBaby.nursery_level_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispredischarge_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.predischarge_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpredischarge_descNull()
            Me(Me.tableprocTestListForBaby.predischarge_descColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_change_datetimeNull()
            Me(Me.tableprocTestListForBaby.event_change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_change_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_change_user_idNull()
            Me(Me.tableprocTestListForBaby.event_change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isscreener_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.screener_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setscreener_idNull()
            Me(Me.tableprocTestListForBaby.screener_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.Tester_FullNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableprocTestListForBaby.Tester_FullNameColumn) = System.Convert.DBNull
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
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.ear_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableprocTestListForBaby.ear_descColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsresultNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.resultColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetresultNull()
            Me(Me.tableprocTestListForBaby.resultColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTest_Result_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.Test_Result_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTest_Result_descNull()
            Me(Me.tableprocTestListForBaby.Test_Result_descColumn) = System.Convert.DBNull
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
        Public Function Isclick_vs_tone_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.click_vs_tone_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_tone_descNull()
            Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn) = System.Convert.DBNull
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
        Public Function Isconduction_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.conduction_descColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconduction_descNull()
            Me(Me.tableprocTestListForBaby.conduction_descColumn) = System.Convert.DBNull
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
        Public Function IsEquipmentNameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.EquipmentNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEquipmentNameNull()
            Me(Me.tableprocTestListForBaby.EquipmentNameColumn) = System.Convert.DBNull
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
        Public Function Istest_change_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_change_user_idNull()
            Me(Me.tableprocTestListForBaby.test_change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_change_datetimeNull()
            Me(Me.tableprocTestListForBaby.test_change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocMCRsListForBabyRows() As procMCRsListForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("procTestListForBabyprocMCRsListForBaby")),procMCRsListForBabyRow())
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procMCRsListForBabyRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As procMCRsListForBabyRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procMCRsListForBabyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procMCRsListForBabyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Result_Computation_MethodRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Result_Computation_MethodRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Result_Computation_MethodRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Result_Computation_MethodRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_Result_Ranking_RuleRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Test_Result_Ranking_RuleRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Test_Result_Ranking_RuleRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Test_Result_Ranking_RuleRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EHDI_StageRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As EHDI_StageRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EHDI_StageRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EHDI_StageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_TypeRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Test_TypeRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Test_TypeRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Test_TypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TestResultsRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As TestResultsRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As TestResultsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As TestResultsRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class procTestListForBabyRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As procTestListForBabyRow
        
        Private eventAction As System.Data.DataRowAction
        
    End Class
    
End Class
End Namespace
