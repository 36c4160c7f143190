Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class EventTestsRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.codeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'code' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expr1() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.Expr1Column),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Expr1' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.Expr1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id2() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.id2Column),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'id2' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.id2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expr2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.Expr2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Expr2' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.Expr2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Expr3() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.Expr3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Expr3' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.Expr3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MyID() As String
            Get
                Return CType(Me(Me.tableEventTests.MyIDColumn),String)
            End Get
            Set
                Me(Me.tableEventTests.MyIDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TestCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventTests.TestCountColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TestCount' in table 'EventTests' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventTests.TestCountColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismedical_person_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.medical_person_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmedical_person_idNull()
            Me(Me.tableEventTests.medical_person_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.statusColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstatusNull()
            Me(Me.tableEventTests.statusColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.event_typeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableEventTests.event_typeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_dateNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.event_dateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_dateNull()
            Me(Me.tableEventTests.event_dateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableEventTests.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableEventTests.change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsID1Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.ID1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetID1Null()
            Me(Me.tableEventTests.ID1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.event_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_idNull()
            Me(Me.tableEventTests.event_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_typeNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.test_typeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_typeNull()
            Me(Me.tableEventTests.test_typeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isscreener_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.screener_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setscreener_idNull()
            Me(Me.tableEventTests.screener_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.earColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableEventTests.earColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsresultNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.resultColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetresultNull()
            Me(Me.tableEventTests.resultColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_invalidNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.test_invalidColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_invalidNull()
            Me(Me.tableEventTests.test_invalidColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreason_for_invalidNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.reason_for_invalidColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreason_for_invalidNull()
            Me(Me.tableEventTests.reason_for_invalidColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_vs_toneNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.click_vs_toneColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_toneNull()
            Me(Me.tableEventTests.click_vs_toneColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iswave_vNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.wave_vColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setwave_vNull()
            Me(Me.tableEventTests.wave_vColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsconductionNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.conductionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetconductionNull()
            Me(Me.tableEventTests.conductionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.tymp_probe_frequencyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableEventTests.tymp_probe_frequencyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_db_levelNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.click_db_levelColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_db_levelNull()
            Me(Me.tableEventTests.click_db_levelColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_db_level_qualifierNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.click_db_level_qualifierColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_db_level_qualifierNull()
            Me(Me.tableEventTests.click_db_level_qualifierColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isequip_test_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.equip_test_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setequip_test_idNull()
            Me(Me.tableEventTests.equip_test_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismerge_source_idNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.merge_source_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmerge_source_idNull()
            Me(Me.tableEventTests.merge_source_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.test_dateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableEventTests.test_dateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetime1Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.change_datetime1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetime1Null()
            Me(Me.tableEventTests.change_datetime1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_id1Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.change_user_id1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_id1Null()
            Me(Me.tableEventTests.change_user_id1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTestIDNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.TestIDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTestIDNull()
            Me(Me.tableEventTests.TestIDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_date1Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.event_date1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_date1Null()
            Me(Me.tableEventTests.event_date1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTestTypeNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.TestTypeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTestTypeNull()
            Me(Me.tableEventTests.TestTypeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEarTestedNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.EarTestedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEarTestedNull()
            Me(Me.tableEventTests.EarTestedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTestResultNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.TestResultColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTestResultNull()
            Me(Me.tableEventTests.TestResultColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsScreenerNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.ScreenerColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetScreenerNull()
            Me(Me.tableEventTests.ScreenerColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFacilityNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.FacilityColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFacilityNull()
            Me(Me.tableEventTests.FacilityColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEventStatusNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.EventStatusColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEventStatusNull()
            Me(Me.tableEventTests.EventStatusColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEventStageNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.EventStageColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEventStageNull()
            Me(Me.tableEventTests.EventStageColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscodeNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcodeNull()
            Me(Me.tableEventTests.codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.Expr1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpr1Null()
            Me(Me.tableEventTests.Expr1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid2Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.id2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid2Null()
            Me(Me.tableEventTests.id2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpr2Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.Expr2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpr2Null()
            Me(Me.tableEventTests.Expr2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsExpr3Null() As Boolean
            Return Me.IsNull(Me.tableEventTests.Expr3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetExpr3Null()
            Me(Me.tableEventTests.Expr3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTestCountNull() As Boolean
            Return Me.IsNull(Me.tableEventTests.TestCountColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTestCountNull()
            Me(Me.tableEventTests.TestCountColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Equipment_TypeRow
        Inherits System.Data.DataRow
        
        Private tableEquipment_Type As Equipment_TypeDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEquipment_Type = CType(Me.Table,Equipment_TypeDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableEquipment_Type.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableEquipment_Type.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Equip_Name() As String
            Get
                Return CType(Me(Me.tableEquipment_Type.Equip_NameColumn),String)
            End Get
            Set
                Me(Me.tableEquipment_Type.Equip_NameColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TestType4StageRow
        Inherits System.Data.DataRow
        
        Private tableTestType4Stage As TestType4StageDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTestType4Stage = CType(Me.Table,TestType4StageDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_code() As System.Guid
            Get
                Return CType(Me(Me.tableTestType4Stage.test_type_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTestType4Stage.test_type_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_stage_code() As System.Guid
            Get
                Return CType(Me(Me.tableTestType4Stage.baby_stage_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTestType4Stage.baby_stage_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableTestType4Stage.descriptionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'description' in table 'TestType4Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTestType4Stage.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StageDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTestType4Stage.StageDescColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'StageDesc' in table 'TestType4Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTestType4Stage.StageDescColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTestType4Stage.descriptionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableTestType4Stage.descriptionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStageDescNull() As Boolean
            Return Me.IsNull(Me.tableTestType4Stage.StageDescColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStageDescNull()
            Me(Me.tableTestType4Stage.StageDescColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TestResults4TypeRow
        Inherits System.Data.DataRow
        
        Private tableTestResults4Type As TestResults4TypeDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTestResults4Type = CType(Me.Table,TestResults4TypeDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property type_code() As System.Guid
            Get
                Return CType(Me(Me.tableTestResults4Type.type_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTestResults4Type.type_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property result_code() As System.Guid
            Get
                Return CType(Me(Me.tableTestResults4Type.result_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTestResults4Type.result_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableTestResults4Type.descriptionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'description' in table 'TestResults4Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTestResults4Type.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTestResults4Type.TypeDescColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TypeDesc' in table 'TestResults4Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTestResults4Type.TypeDescColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableTestResults4Type.descriptionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableTestResults4Type.descriptionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeDescNull() As Boolean
            Return Me.IsNull(Me.tableTestResults4Type.TypeDescColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeDescNull()
            Me(Me.tableTestResults4Type.TypeDescColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procEventListAllForBabyRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As procEventListAllForBabyRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procEventListAllForBabyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procEventListAllForBabyRow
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
    Public Class procTestListForBabyRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As procTestListForBabyRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procTestListForBabyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procTestListForBabyRow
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
    Partial Public Class vwPersonFullRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As vwPersonFullRow
        
        Private eventAction As System.Data.DataRowAction
        
    End Class
    
End Class
End Namespace
