Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet

    Partial Public Class Phone_NumberRow
        Inherits System.Data.DataRow

        Private tablePhone_Number As Phone_NumberDataTable

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property start_date_mo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.start_date_moColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'start_date_mo' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.start_date_moColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property start_date_yr() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.start_date_yrColumn),Short)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'start_date_yr' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.start_date_yrColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property end_date_dy() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.end_date_dyColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'end_date_dy' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.end_date_dyColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property end_date_mo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.end_date_moColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'end_date_mo' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.end_date_moColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property end_date_yr() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.end_date_yrColumn),Short)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'end_date_yr' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.end_date_yrColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property phone_format_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.phone_format_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'phone_format_id' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.phone_format_idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.ph_numberColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ph_number' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.ph_numberColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.change_datetimeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.change_user_idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablePhone_Number.merge_statusColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_status' in table 'Phone_Number' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePhone_Number.merge_statusColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstatus_codeNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.status_codeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstatus_codeNull()
            Me(Me.tablePhone_Number.status_codeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IspurposeNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.purposeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetpurposeNull()
            Me(Me.tablePhone_Number.purposeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbest_time_startNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.best_time_startColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbest_time_startNull()
            Me(Me.tablePhone_Number.best_time_startColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isbest_time_endNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.best_time_endColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setbest_time_endNull()
            Me(Me.tablePhone_Number.best_time_endColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IssourceNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.sourceColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetsourceNull()
            Me(Me.tablePhone_Number.sourceColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfidence_levelNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.confidence_levelColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfidence_levelNull()
            Me(Me.tablePhone_Number.confidence_levelColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstart_date_dyNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.start_date_dyColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstart_date_dyNull()
            Me(Me.tablePhone_Number.start_date_dyColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstart_date_moNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.start_date_moColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstart_date_moNull()
            Me(Me.tablePhone_Number.start_date_moColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isstart_date_yrNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.start_date_yrColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setstart_date_yrNull()
            Me(Me.tablePhone_Number.start_date_yrColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isend_date_dyNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.end_date_dyColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setend_date_dyNull()
            Me(Me.tablePhone_Number.end_date_dyColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isend_date_moNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.end_date_moColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setend_date_moNull()
            Me(Me.tablePhone_Number.end_date_moColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isend_date_yrNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.end_date_yrColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setend_date_yrNull()
            Me(Me.tablePhone_Number.end_date_yrColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isphone_format_idNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.phone_format_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setphone_format_idNull()
            Me(Me.tablePhone_Number.phone_format_idColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isph_numberNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.ph_numberColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setph_numberNull()
            Me(Me.tablePhone_Number.ph_numberColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.change_datetimeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tablePhone_Number.change_datetimeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.change_user_idColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tablePhone_Number.change_user_idColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            Return Me.IsNull(Me.tablePhone_Number.merge_statusColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            Me(Me.tablePhone_Number.merge_statusColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PropertyRow
        Inherits System.Data.DataRow

        Private tableProperty As PropertyDataTable

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableProperty = CType(Me.Table,PropertyDataTable)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableProperty.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableProperty.idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property obj_id() As System.Guid
            Get
                Return CType(Me(Me.tableProperty.obj_idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableProperty.obj_idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property obj_type() As String
            Get
                Try
                    Return CType(Me(Me.tableProperty.obj_typeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'obj_type' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.obj_typeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property property_name() As String
            Get
                Try
                    Return CType(Me(Me.tableProperty.property_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'property_name' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.property_nameColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property value() As String
            Get
                Try
                    Return CType(Me(Me.tableProperty.valueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'value' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.valueColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_created() As Date
            Get
                Try
                    Return CType(Me(Me.tableProperty.date_createdColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'date_created' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.date_createdColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try
                    Return CType(Me(Me.tableProperty.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.change_datetimeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_nbr() As Byte
            Get
                Try
                    Return CType(Me(Me.tableProperty.change_nbrColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_nbr' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.change_nbrColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try
                    Return CType(Me(Me.tableProperty.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.change_user_idColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try
                    Return CType(Me(Me.tableProperty.merge_statusColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_status' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.merge_statusColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property obj_property_name_code() As String
            Get
                Try
                    Return CType(Me(Me.tableProperty.obj_property_name_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'obj_property_name_code' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.obj_property_name_codeColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ht35_pkey() As Integer
            Get
                Try
                    Return CType(Me(Me.tableProperty.ht35_pkeyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ht35_pkey' in table 'Property' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableProperty.ht35_pkeyColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isobj_typeNull() As Boolean
            Return Me.IsNull(Me.tableProperty.obj_typeColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setobj_typeNull()
            Me(Me.tableProperty.obj_typeColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isproperty_nameNull() As Boolean
            Return Me.IsNull(Me.tableProperty.property_nameColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setproperty_nameNull()
            Me(Me.tableProperty.property_nameColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsvalueNull() As Boolean
            Return Me.IsNull(Me.tableProperty.valueColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetvalueNull()
            Me(Me.tableProperty.valueColumn) = System.Convert.DBNull
        End Sub
    End Class

End Class
End Namespace
