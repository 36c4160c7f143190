Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet
    
    Partial Public Class Result_Computation_MethodRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setage_of_tests_to_considerNull()
            Me(Me.tableResult_Computation_Method.age_of_tests_to_considerColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_age_functionNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.test_age_functionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_age_functionNull()
            Me(Me.tableResult_Computation_Method.test_age_functionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismax_nicu_level_functionNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.max_nicu_level_functionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmax_nicu_level_functionNull()
            Me(Me.tableResult_Computation_Method.max_nicu_level_functionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableResult_Computation_Method.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableResult_Computation_Method.change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableResult_Computation_Method.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableResult_Computation_Method.list_orderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetprocMCRsListForBabyRows() As procMCRsListForBabyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Result_Computation_MethodprocMCRsListForBaby")),procMCRsListForBabyRow())
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTest_Result_Ranking_RuleRows() As Test_Result_Ranking_RuleRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Result_Computation_MethodTest_Result_Ranking_Rule")),Test_Result_Ranking_RuleRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_Result_Ranking_RuleRow
        Inherits System.Data.DataRow
        
        Private tableTest_Result_Ranking_Rule As Test_Result_Ranking_RuleDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTest_Result_Ranking_Rule = CType(Me.Table,Test_Result_Ranking_RuleDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableTest_Result_Ranking_Rule.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property method_id() As System.Guid
            Get
                Return CType(Me(Me.tableTest_Result_Ranking_Rule.method_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.method_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_code() As System.Guid
            Get
                Return CType(Me(Me.tableTest_Result_Ranking_Rule.test_type_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.test_type_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_result_code() As System.Guid
            Get
                Return CType(Me(Me.tableTest_Result_Ranking_Rule.test_result_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.test_result_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property factor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTest_Result_Ranking_Rule.factorColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'factor' in table 'Test_Result_Ranking_Rule' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.factorColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTest_Result_Ranking_Rule.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Test_Result_Ranking_Rule' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableTest_Result_Ranking_Rule.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Test_Result_Ranking_Rule' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Result_Ranking_Rule.change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Result_Computation_MethodRow() As Result_Computation_MethodRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Result_Computation_MethodTest_Result_Ranking_Rule")),Result_Computation_MethodRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Result_Computation_MethodTest_Result_Ranking_Rule"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TestResultsRow() As TestResultsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("TestResultsTest_Result_Ranking_Rule")),TestResultsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("TestResultsTest_Result_Ranking_Rule"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Test_TypeRow() As Test_TypeRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Test_TypeTest_Result_Ranking_Rule")),Test_TypeRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Test_TypeTest_Result_Ranking_Rule"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfactorNull() As Boolean
            Return Me.IsNull(Me.tableTest_Result_Ranking_Rule.factorColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfactorNull()
            Me(Me.tableTest_Result_Ranking_Rule.factorColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableTest_Result_Ranking_Rule.change_datetimeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableTest_Result_Ranking_Rule.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableTest_Result_Ranking_Rule.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableTest_Result_Ranking_Rule.change_user_idColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EHDI_StageRow
        Inherits System.Data.DataRow
        
        Private tableEHDI_Stage As EHDI_StageDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEHDI_Stage = CType(Me.Table,EHDI_StageDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableEHDI_Stage.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableEHDI_Stage.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableEHDI_Stage.alt_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_code' in table 'EHDI_Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEHDI_Stage.alt_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableEHDI_Stage.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableEHDI_Stage.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEHDI_Stage.date_obsoletedColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'EHDI_Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEHDI_Stage.date_obsoletedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableEHDI_Stage.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableEHDI_Stage.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableEHDI_Stage.list_orderColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'list_order' in table 'EHDI_Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEHDI_Stage.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property label() As String
            Get
                Try 
                    Return CType(Me(Me.tableEHDI_Stage.labelColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'label' in table 'EHDI_Stage' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEHDI_Stage.labelColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableEHDI_Stage.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableEHDI_Stage.alt_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableEHDI_Stage.date_obsoletedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableEHDI_Stage.date_obsoletedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableEHDI_Stage.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableEHDI_Stage.list_orderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslabelNull() As Boolean
            Return Me.IsNull(Me.tableEHDI_Stage.labelColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlabelNull()
            Me(Me.tableEHDI_Stage.labelColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetResult_Computation_MethodRows() As Result_Computation_MethodRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("EHDI_StageResult_Computation_Method")),Result_Computation_MethodRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_TypeRow
        Inherits System.Data.DataRow
        
        Private tableTest_Type As Test_TypeDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTest_Type = CType(Me.Table,Test_TypeDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableTest_Type.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTest_Type.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableTest_Type.alt_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_code' in table 'Test_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Type.alt_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableTest_Type.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableTest_Type.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTest_Type.date_obsoletedColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Test_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Type.date_obsoletedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableTest_Type.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableTest_Type.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTest_Type.list_orderColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'list_order' in table 'Test_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTest_Type.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableTest_Type.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableTest_Type.alt_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableTest_Type.date_obsoletedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableTest_Type.date_obsoletedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableTest_Type.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableTest_Type.list_orderColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTest_Result_Ranking_RuleRows() As Test_Result_Ranking_RuleRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Test_TypeTest_Result_Ranking_Rule")),Test_Result_Ranking_RuleRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class TestResultsRow
        Inherits System.Data.DataRow
        
        Private tableTestResults As TestResultsDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTestResults = CType(Me.Table,TestResultsDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableTestResults.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableTestResults.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableTestResults.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableTestResults.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTest_Result_Ranking_RuleRows() As Test_Result_Ranking_RuleRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("TestResultsTest_Result_Ranking_Rule")),Test_Result_Ranking_RuleRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class procTestListForBabyRow
        Inherits System.Data.DataRow
        
        Private tableprocTestListForBaby As procTestListForBabyDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocTestListForBaby = CType(Me.Table,procTestListForBabyDataTable)
        End Sub
        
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
        Public Property baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.baby_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.baby_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_id() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.facility_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.facility_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.facility_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'facility_name' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.facility_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.stage_codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.stage_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EHDI_Stage_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'EHDI_Stage_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery_level_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.nursery_level_codeColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'procTestListForBaby' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.nursery_level_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property predischarge() As String
            Get
                Return CType(Me(Me.tableprocTestListForBaby.predischargeColumn),String)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.predischargeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property predischarge_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.predischarge_descColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'predischarge_desc' in table 'procTestListForBaby' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.predischarge_descColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.event_change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_change_datetime' in table 'procTestListForBaby' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.event_change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'event_change_user_id' in table 'procTestListForBaby' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_id() As System.Guid
            Get
                Return CType(Me(Me.tableprocTestListForBaby.test_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_idColumn) = value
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
        
    End Class
    
End Class
End Namespace
