Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DxABRResultRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.Tester_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.Tester_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_DxABR_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_DxABR_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableDxABRResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableDxABRResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableDxABRResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_vs_tone_descNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.click_vs_tone_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_tone_descNull()
            Me(Me.tableDxABRResult.click_vs_tone_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconduction_descNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.conduction_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconduction_descNull()
            Me(Me.tableDxABRResult.conduction_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_250Null() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_250Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_250Null()
            Me(Me.tableDxABRResult.description_250Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_500Null() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_500Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_500Null()
            Me(Me.tableDxABRResult.description_500Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_1KNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_1KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_1KNull()
            Me(Me.tableDxABRResult.description_1KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_2KNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_2KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_2KNull()
            Me(Me.tableDxABRResult.description_2KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_4KNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_4KColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_4KNull()
            Me(Me.tableDxABRResult.description_4KColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdescription_waveVNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.description_waveVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdescription_waveVNull()
            Me(Me.tableDxABRResult.description_waveVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.test_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableDxABRResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableDxABRResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableDxABRResult.Tester_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableDxABRResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OAEResultRow
        Inherits Global.System.Data.DataRow
        
        Private tableOAEResult As OAEResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOAEResult = CType(Me.Table,OAEResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.baby_idColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.test_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.test_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_result_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.test_result_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_result_desc' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.test_result_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.test_type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.test_type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.facility_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.Tester_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.Tester_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.tymp_probe_frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.stage_codeColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOAEResult.test_typeColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type' in table 'OAEResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOAEResult.test_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_OAE_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_OAE_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableOAEResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableOAEResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableOAEResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.test_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableOAEResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_result_descNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.test_result_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_result_descNull()
            Me(Me.tableOAEResult.test_result_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.test_type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_type_descNull()
            Me(Me.tableOAEResult.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableOAEResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.Tester_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableOAEResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.tymp_probe_frequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableOAEResult.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.event_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableOAEResult.event_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.stage_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage_codeNull()
            Me(Me.tableOAEResult.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_typeNull() As Boolean
            Return Me.IsNull(Me.tableOAEResult.test_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_typeNull()
            Me(Me.tableOAEResult.test_typeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class TymResultRow
        Inherits Global.System.Data.DataRow
        
        Private tableTymResult As TymResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTymResult = CType(Me.Table,TymResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.baby_idColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.test_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.test_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_result_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.test_result_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_result_desc' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.test_result_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.test_type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.test_type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.facility_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.Tester_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.Tester_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.tymp_probe_frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.stage_codeColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableTymResult.test_typeColumn),System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type' in table 'TymResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTymResult.test_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_Tym_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_Tym_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableTymResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableTymResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
