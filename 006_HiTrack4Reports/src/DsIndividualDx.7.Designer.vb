Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class InpResultRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableInpResult.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpResult.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableInpResult.stage_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpResult.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableInpResult.test_typeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type' in table 'InpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpResult.test_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_inp_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_inp_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableInpResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableInpResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableInpResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.test_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableInpResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_result_descNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.test_result_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_result_descNull()
            Me(Me.tableInpResult.test_result_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.test_type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_type_descNull()
            Me(Me.tableInpResult.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableInpResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.Tester_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableInpResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.tymp_probe_frequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableInpResult.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.event_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableInpResult.event_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.stage_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage_codeNull()
            Me(Me.tableInpResult.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_typeNull() As Boolean
            Return Me.IsNull(Me.tableInpResult.test_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_typeNull()
            Me(Me.tableInpResult.test_typeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class OutpResultRow
        Inherits Global.System.Data.DataRow
        
        Private tableOutpResult As OutpResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableOutpResult = CType(Me.Table,OutpResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.test_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.test_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_result_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.test_result_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_result_desc' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.test_result_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.test_type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.test_type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.facility_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.Tester_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.Tester_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.tymp_probe_frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.stage_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableOutpResult.test_typeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type' in table 'OutpResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableOutpResult.test_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_outp_result")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_outp_result"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableOutpResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableOutpResult.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableOutpResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.test_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableOutpResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_result_descNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.test_result_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_result_descNull()
            Me(Me.tableOutpResult.test_result_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.test_type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_type_descNull()
            Me(Me.tableOutpResult.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableOutpResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.Tester_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableOutpResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.tymp_probe_frequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableOutpResult.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.event_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableOutpResult.event_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.stage_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage_codeNull()
            Me(Me.tableOutpResult.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_typeNull() As Boolean
            Return Me.IsNull(Me.tableOutpResult.test_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_typeNull()
            Me(Me.tableOutpResult.test_typeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DxABRResultRow
        Inherits Global.System.Data.DataRow
        
        Private tableDxABRResult As DxABRResultDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDxABRResult = CType(Me.Table,DxABRResultDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_vs_tone_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.click_vs_tone_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_vs_tone_desc' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.click_vs_tone_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.conduction_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'conduction_desc' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.conduction_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_250() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_250Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_250' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_250Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_500() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_500Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_500' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_500Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_1K() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_1KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_1K' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_1KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_2K() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_2KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_2K' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_2KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_4K() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_4KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_4K' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_4KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description_waveV() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.description_waveVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_waveV' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.description_waveVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.test_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.test_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableDxABRResult.facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'DxABRResult' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDxABRResult.facility_nameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
