Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet

    Partial Public Class TymResultRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.ear_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setear_descNull()
            Me(Me.tableTymResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.test_dateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_dateNull()
            Me(Me.tableTymResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_result_descNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.test_result_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_result_descNull()
            Me(Me.tableTymResult.test_result_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.test_type_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_type_descNull()
            Me(Me.tableTymResult.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.facility_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setfacility_nameNull()
            Me(Me.tableTymResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.Tester_FullNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableTymResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.tymp_probe_frequencyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableTymResult.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.event_typeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setevent_typeNull()
            Me(Me.tableTymResult.event_typeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.stage_codeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setstage_codeNull()
            Me(Me.tableTymResult.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_typeNull() As Boolean
            Return Me.IsNull(Me.tableTymResult.test_typeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_typeNull()
            Me(Me.tableTymResult.test_typeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class


    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class BehavResultRow
        Inherits Global.System.Data.DataRow

        Private tableBehavResult As BehavResultDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBehavResult = CType(Me.Table, BehavResultDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property baby_id() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.baby_idColumn), Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Global.System.Guid)
                Me(Me.tableBehavResult.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ear() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.earColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.earColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ear_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.ear_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.ear_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property conduction_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.conduction_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'conduction_desc' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.conduction_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property test_type_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.test_type_descColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.test_type_descColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_500() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_500Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_500' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_500Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_1K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_1KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_1K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_1KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_2K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_2KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_2K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_2KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_3K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_3KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_3K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_3KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_4K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_4KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_4K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_4KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_6K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_6KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_6K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_6KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_8K() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_8KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_8K' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_8KColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_SRT() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_SRTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_SRT' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_SRTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property description_SD() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.description_SDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description_SD' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.description_SDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property test_date() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.test_dateColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.test_dateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property facility_name() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.facility_nameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.facility_nameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Tester_FullName() As String
            Get
                Try
                    Return CType(Me(Me.tableBehavResult.Tester_FullNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'BehavResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableBehavResult.Tester_FullNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_Behav_result")), BabyInfoRow)
            End Get
            Set(ByVal value As BabyInfoRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_Behav_result"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.baby_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_idNull()
            Me(Me.tableBehavResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.earColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetearNull()
            Me(Me.tableBehavResult.earColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.ear_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setear_descNull()
            Me(Me.tableBehavResult.ear_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isconduction_descNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.conduction_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setconduction_descNull()
            Me(Me.tableBehavResult.conduction_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.test_type_descColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_type_descNull()
            Me(Me.tableBehavResult.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_500Null() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_500Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_500Null()
            Me(Me.tableBehavResult.description_500Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_1KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_1KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_1KNull()
            Me(Me.tableBehavResult.description_1KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_2KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_2KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_2KNull()
            Me(Me.tableBehavResult.description_2KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_3KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_3KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_3KNull()
            Me(Me.tableBehavResult.description_3KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_4KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_4KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_4KNull()
            Me(Me.tableBehavResult.description_4KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_6KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_6KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_6KNull()
            Me(Me.tableBehavResult.description_6KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_8KNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_8KColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_8KNull()
            Me(Me.tableBehavResult.description_8KColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_SRTNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_SRTColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_SRTNull()
            Me(Me.tableBehavResult.description_SRTColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isdescription_SDNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.description_SDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setdescription_SDNull()
            Me(Me.tableBehavResult.description_SDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.test_dateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Settest_dateNull()
            Me(Me.tableBehavResult.test_dateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.facility_nameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setfacility_nameNull()
            Me(Me.tableBehavResult.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableBehavResult.Tester_FullNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableBehavResult.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class HearingLossResultRow
        Inherits Global.System.Data.DataRow

        Private tableHearingLossResult As HearingLossResultDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearingLossResult = CType(Me.Table, HearingLossResultDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property baby_id() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.baby_idColumn), Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Global.System.Guid)
                Me(Me.tableHearingLossResult.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property confirmed() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.confirmedColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.confirmedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ear() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.earColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.earColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Degree_of_Loss() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.Degree_of_LossColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.Degree_of_LossColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Disposition_Type() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.Disposition_TypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.Disposition_TypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property date_confirmed() As Date
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.date_confirmedColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_confirmed' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableHearingLossResult.date_confirmedColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property date_confirmed_str() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.date_confirmed_strColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_confirmed_str' in table 'HearingLossResult' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.date_confirmed_strColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property audiologist() As String
            Get
                Try
                    Return CType(Me(Me.tableHearingLossResult.audiologistColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'audiologist' in table 'HearingLossResult' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableHearingLossResult.audiologistColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_hearingLoss_result")), BabyInfoRow)
            End Get
            Set(ByVal value As BabyInfoRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_hearingLoss_result"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.baby_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setbaby_idNull()
            Me(Me.tableHearingLossResult.baby_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsconfirmedNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.confirmedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetconfirmedNull()
            Me(Me.tableHearingLossResult.confirmedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableHearingLossResult.earColumn)
        End Function

    End Class

End Class
