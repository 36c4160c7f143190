Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsSettings
    Inherits BaseDataSet
    
    Partial Public Class SettingRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableSetting.change_datetimeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableSetting.change_user_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableSetting.change_user_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_idNull() As Boolean
            Return Me.IsNull(Me.tableSetting.code_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_idNull()
            Me(Me.tableSetting.code_idColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class vwParametersRow
        Inherits System.Data.DataRow
        
        Private tablevwParameters As vwParametersDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevwParameters = CType(Me.Table,vwParametersDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tablevwParameters.codeColumn),System.Guid)
            End Get
            Set
                Me(Me.tablevwParameters.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nice_task_area() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.nice_task_areaColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nice_task_area' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.nice_task_areaColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nice_param_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.nice_param_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nice_param_name' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.nice_param_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.descriptionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'description' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property site_settable() As String
            Get
                Return CType(Me(Me.tablevwParameters.site_settableColumn),String)
            End Get
            Set
                Me(Me.tablevwParameters.site_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property group_settable() As String
            Get
                Return CType(Me(Me.tablevwParameters.group_settableColumn),String)
            End Get
            Set
                Me(Me.tablevwParameters.group_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property user_settable() As String
            Get
                Return CType(Me(Me.tablevwParameters.user_settableColumn),String)
            End Get
            Set
                Me(Me.tablevwParameters.user_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_settable() As String
            Get
                Return CType(Me(Me.tablevwParameters.facility_settableColumn),String)
            End Get
            Set
                Me(Me.tablevwParameters.facility_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property system_wide_default() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.system_wide_defaultColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'system_wide_default' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.system_wide_defaultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data_domain() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.data_domainColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'data_domain' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.data_domainColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UIentry_type() As String
            Get
                Try 
                    Return CType(Me(Me.tablevwParameters.UIentry_typeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UIentry_type' in table 'vwParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevwParameters.UIentry_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnice_task_areaNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.nice_task_areaColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnice_task_areaNull()
            Me(Me.tablevwParameters.nice_task_areaColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnice_param_nameNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.nice_param_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnice_param_nameNull()
            Me(Me.tablevwParameters.nice_param_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.descriptionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tablevwParameters.descriptionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issystem_wide_defaultNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.system_wide_defaultColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsystem_wide_defaultNull()
            Me(Me.tablevwParameters.system_wide_defaultColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdata_domainNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.data_domainColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdata_domainNull()
            Me(Me.tablevwParameters.data_domainColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUIentry_typeNull() As Boolean
            Return Me.IsNull(Me.tablevwParameters.UIentry_typeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUIentry_typeNull()
            Me(Me.tablevwParameters.UIentry_typeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSettingRows() As SettingRow()
            Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("vwParametersSetting")),SettingRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NiceParametersRow
        Inherits System.Data.DataRow
        
        Private tableNiceParameters As NiceParametersDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNiceParameters = CType(Me.Table,NiceParametersDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_id() As String
            Get
                Return CType(Me(Me.tableNiceParameters.code_idColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.code_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nice_task_area() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.nice_task_areaColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nice_task_area' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.nice_task_areaColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nice_param_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.nice_param_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'nice_param_name' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.nice_param_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.descriptionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'description' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property site_settable() As String
            Get
                Return CType(Me(Me.tableNiceParameters.site_settableColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.site_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property group_settable() As String
            Get
                Return CType(Me(Me.tableNiceParameters.group_settableColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.group_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property user_settable() As String
            Get
                Return CType(Me(Me.tableNiceParameters.user_settableColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.user_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_settable() As String
            Get
                Return CType(Me(Me.tableNiceParameters.facility_settableColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.facility_settableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property system_wide_default() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.system_wide_defaultColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'system_wide_default' in table 'NiceParameters' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.system_wide_defaultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data_domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.data_domainColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'data_domain' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.data_domainColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obj_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.obj_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'obj_id' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.obj_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property obj_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.obj_typeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'obj_type' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.obj_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property value() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.valueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'value' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.valueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NiceValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.NiceValueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'NiceValue' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.NiceValueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableNiceParameters.idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'id' in table 'NiceParameters' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNiceParameters.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UIentry_type() As String
            Get
                Return CType(Me(Me.tableNiceParameters.UIentry_typeColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.UIentry_typeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsDefault() As String
            Get
                Return CType(Me(Me.tableNiceParameters.IsDefaultColumn),String)
            End Get
            Set
                Me(Me.tableNiceParameters.IsDefaultColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnice_task_areaNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.nice_task_areaColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnice_task_areaNull()
            Me(Me.tableNiceParameters.nice_task_areaColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnice_param_nameNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.nice_param_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnice_param_nameNull()
            Me(Me.tableNiceParameters.nice_param_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.descriptionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableNiceParameters.descriptionColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issystem_wide_defaultNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.system_wide_defaultColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsystem_wide_defaultNull()
            Me(Me.tableNiceParameters.system_wide_defaultColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdata_domainNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.data_domainColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdata_domainNull()
            Me(Me.tableNiceParameters.data_domainColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobj_idNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.obj_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobj_idNull()
            Me(Me.tableNiceParameters.obj_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isobj_typeNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.obj_typeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setobj_typeNull()
            Me(Me.tableNiceParameters.obj_typeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalueNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.valueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalueNull()
            Me(Me.tableNiceParameters.valueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNiceValueNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.NiceValueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNiceValueNull()
            Me(Me.tableNiceParameters.NiceValueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableNiceParameters.idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tableNiceParameters.idColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class HTUserRow
        Inherits System.Data.DataRow
        
        Private tableHTUser As HTUserDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHTUser = CType(Me.Table,HTUserDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableHTUser.idColumn),System.Guid)
            End Get
            Set
                Me(Me.tableHTUser.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property username() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.usernameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'username' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.usernameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property password() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.passwordColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'password' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.passwordColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property password_expiration_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.password_expiration_dateColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'password_expiration_date' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.password_expiration_dateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property days_to_expire() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.days_to_expireColumn),Short)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'days_to_expire' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.days_to_expireColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property active() As String
            Get
                Return CType(Me(Me.tableHTUser.activeColumn),String)
            End Get
            Set
                Me(Me.tableHTUser.activeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.change_datetimeColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_datetime' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.change_datetimeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.change_user_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'change_user_id' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.change_user_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property known_to_site_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHTUser.known_to_site_idColumn),System.Guid)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'known_to_site_id' in table 'HTUser' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUser.known_to_site_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsusernameNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.usernameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetusernameNull()
            Me(Me.tableHTUser.usernameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspasswordNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.passwordColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpasswordNull()
            Me(Me.tableHTUser.passwordColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispassword_expiration_dateNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.password_expiration_dateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpassword_expiration_dateNull()
            Me(Me.tableHTUser.password_expiration_dateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdays_to_expireNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.days_to_expireColumn)
        End Function
        
    End Class
    
End Class
End Namespace
