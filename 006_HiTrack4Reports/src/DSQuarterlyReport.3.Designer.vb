Option Strict Off
Option Explicit On

Partial Public Class DSQuarterlyReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InpatientScreenedRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart1_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_expected_countNull()
            Me(Me.tableInpatientScreened.quart1_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart1_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_actual_countNull()
            Me(Me.tableInpatientScreened.quart1_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart2_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_expected_countNull()
            Me(Me.tableInpatientScreened.quart2_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart2_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_actual_countNull()
            Me(Me.tableInpatientScreened.quart2_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart3_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_expected_countNull()
            Me(Me.tableInpatientScreened.quart3_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart3_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_actual_countNull()
            Me(Me.tableInpatientScreened.quart3_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart4_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_expected_countNull()
            Me(Me.tableInpatientScreened.quart4_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.quart4_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_actual_countNull()
            Me(Me.tableInpatientScreened.quart4_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class InpatientPassedRow
        Inherits Global.System.Data.DataRow
        
        Private tableInpatientPassed As InpatientPassedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInpatientPassed = CType(Me.Table,InpatientPassedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'InpatientPassed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart1_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_expected_count' in table 'InpatientPassed' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart1_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart1_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_actual_count' in table 'InpatientPassed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart1_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart2_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_expected_count' in table 'InpatientPassed' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart2_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart2_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_actual_count' in table 'InpatientPassed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart2_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart3_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_expected_count' in table 'InpatientPassed' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart3_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart3_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_actual_count' in table 'InpatientPassed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart3_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart4_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_expected_count' in table 'InpatientPassed' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart4_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientPassed.quart4_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_actual_count' in table 'InpatientPassed' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientPassed.quart4_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableInpatientPassed.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart1_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_expected_countNull()
            Me(Me.tableInpatientPassed.quart1_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart1_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_actual_countNull()
            Me(Me.tableInpatientPassed.quart1_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart2_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_expected_countNull()
            Me(Me.tableInpatientPassed.quart2_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart2_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_actual_countNull()
            Me(Me.tableInpatientPassed.quart2_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart3_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_expected_countNull()
            Me(Me.tableInpatientPassed.quart3_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart3_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_actual_countNull()
            Me(Me.tableInpatientPassed.quart3_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart4_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_expected_countNull()
            Me(Me.tableInpatientPassed.quart4_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableInpatientPassed.quart4_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_actual_countNull()
            Me(Me.tableInpatientPassed.quart4_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OutpatientScreenedRow
        Inherits Global.System.Data.DataRow
        
        Private tableOutpatientScreened As OutpatientScreenedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOutpatientScreened = CType(Me.Table,OutpatientScreenedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'OutpatientScreened' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart1_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_expected_count' in table 'OutpatientScreened' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart1_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart1_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_actual_count' in table 'OutpatientScreened' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart1_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart2_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_expected_count' in table 'OutpatientScreened' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart2_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart2_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_actual_count' in table 'OutpatientScreened' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart2_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart3_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_expected_count' in table 'OutpatientScreened' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart3_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart3_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_actual_count' in table 'OutpatientScreened' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart3_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart4_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_expected_count' in table 'OutpatientScreened' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart4_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpatientScreened.quart4_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_actual_count' in table 'OutpatientScreened' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpatientScreened.quart4_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableOutpatientScreened.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart1_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_expected_countNull()
            Me(Me.tableOutpatientScreened.quart1_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart1_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart1_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart1_actual_countNull()
            Me(Me.tableOutpatientScreened.quart1_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart2_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_expected_countNull()
            Me(Me.tableOutpatientScreened.quart2_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart2_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart2_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart2_actual_countNull()
            Me(Me.tableOutpatientScreened.quart2_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart3_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_expected_countNull()
            Me(Me.tableOutpatientScreened.quart3_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart3_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart3_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart3_actual_countNull()
            Me(Me.tableOutpatientScreened.quart3_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_expected_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart4_expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_expected_countNull()
            Me(Me.tableOutpatientScreened.quart4_expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isquart4_actual_countNull() As Boolean
            Return Me.IsNull(Me.tableOutpatientScreened.quart4_actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setquart4_actual_countNull()
            Me(Me.tableOutpatientScreened.quart4_actual_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class quarterRow
        Inherits Global.System.Data.DataRow
        
        Private tablequarter As quarterDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablequarter = CType(Me.Table,quarterDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month1() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month1' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month2() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month2' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month3() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month3' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month4() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month4' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month5() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month5' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month6() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month6' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property month7() As String
            Get
                Try 
                    Return CType(Me(Me.tablequarter.month7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'month7' in table 'quarter' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablequarter.month7Column) = value
            End Set
        End Property
        
    End Class
    
End Class
