Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsSettings
    Inherits BaseDataSet
    
    Partial Public Class HTUserRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdays_to_expireNull()
            Me(Me.tableHTUser.days_to_expireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableHTUser.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableHTUser.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isknown_to_site_idNull() As Boolean
            Return Me.IsNull(Me.tableHTUser.known_to_site_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setknown_to_site_idNull()
            Me(Me.tableHTUser.known_to_site_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HTUserGroupRow
        Inherits Global.System.Data.DataRow
        
        Private tableHTUserGroup As HTUserGroupDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHTUserGroup = CType(Me.Table,HTUserGroupDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHTUserGroup.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHTUserGroup.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTUserGroup.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'HTUserGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUserGroup.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTUserGroup.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'HTUserGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUserGroup.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTUserGroup.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'HTUserGroup' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTUserGroup.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableHTUserGroup.descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableHTUserGroup.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableHTUserGroup.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableHTUserGroup.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableHTUserGroup.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableHTUserGroup.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FacilityRow
        Inherits Global.System.Data.DataRow
        
        Private tableFacility As FacilityDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFacility = CType(Me.Table,FacilityDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableFacility.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableFacility.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property party_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.party_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'party_name' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.party_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.alt_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.alt_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableFacility.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableFacility.visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ph_number' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.ph_numberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'line_1' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.line_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'line_2' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.line_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'line_3' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.line_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property city() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'city' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'state' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'zip' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contact() As String
            Get
                Try 
                    Return CType(Me(Me.tableFacility.contactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.contactColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_type() As Global.System.Guid
            Get
                Return CType(Me(Me.tableFacility.facility_typeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableFacility.facility_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property address_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableFacility.address_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'address_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.address_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableFacility.phone_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'phone_id' in table 'Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFacility.phone_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isparty_nameNull() As Boolean
            Return Me.IsNull(Me.tableFacility.party_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setparty_nameNull()
            Me(Me.tableFacility.party_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_idNull() As Boolean
            Return Me.IsNull(Me.tableFacility.alt_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_idNull()
            Me(Me.tableFacility.alt_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableFacility.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableFacility.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isph_numberNull() As Boolean
            Return Me.IsNull(Me.tableFacility.ph_numberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setph_numberNull()
            Me(Me.tableFacility.ph_numberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isline_1Null() As Boolean
            Return Me.IsNull(Me.tableFacility.line_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setline_1Null()
            Me(Me.tableFacility.line_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isline_2Null() As Boolean
            Return Me.IsNull(Me.tableFacility.line_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setline_2Null()
            Me(Me.tableFacility.line_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isline_3Null() As Boolean
            Return Me.IsNull(Me.tableFacility.line_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setline_3Null()
            Me(Me.tableFacility.line_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscityNull() As Boolean
            Return Me.IsNull(Me.tableFacility.cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcityNull()
            Me(Me.tableFacility.cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstateNull() As Boolean
            Return Me.IsNull(Me.tableFacility.stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstateNull()
            Me(Me.tableFacility.stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszipNull() As Boolean
            Return Me.IsNull(Me.tableFacility.zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzipNull()
            Me(Me.tableFacility.zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscontactNull() As Boolean
            Return Me.IsNull(Me.tableFacility.contactColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcontactNull()
            Me(Me.tableFacility.contactColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaddress_idNull() As Boolean
            Return Me.IsNull(Me.tableFacility.address_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaddress_idNull()
            Me(Me.tableFacility.address_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isphone_idNull() As Boolean
            Return Me.IsNull(Me.tableFacility.phone_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setphone_idNull()
            Me(Me.tableFacility.phone_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class HTSiteRow
        Inherits Global.System.Data.DataRow
        
        Private tableHTSite As HTSiteDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHTSite = CType(Me.Table,HTSiteDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHTSite.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHTSite.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property is_person() As String
            Get
                Return CType(Me(Me.tableHTSite.is_personColumn),String)
            End Get
            Set
                Me(Me.tableHTSite.is_personColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property system_use_type() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.system_use_typeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'system_use_type' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.system_use_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property party_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.party_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'party_name' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.party_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aggregate_site_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.aggregate_site_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'aggregate_site_id' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.aggregate_site_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.alt_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_id' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.alt_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableHTSite.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableHTSite.visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property preferred_locator() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.preferred_locatorColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'preferred_locator' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.preferred_locatorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleted() As String
            Get
                Return CType(Me(Me.tableHTSite.deletedColumn),String)
            End Get
            Set
                Me(Me.tableHTSite.deletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property entered_on() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHTSite.entered_onColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'entered_on' in table 'HTSite' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHTSite.entered_onColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issystem_use_typeNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.system_use_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsystem_use_typeNull()
            Me(Me.tableHTSite.system_use_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isparty_nameNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.party_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setparty_nameNull()
            Me(Me.tableHTSite.party_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaggregate_site_idNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.aggregate_site_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaggregate_site_idNull()
            Me(Me.tableHTSite.aggregate_site_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_idNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.alt_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_idNull()
            Me(Me.tableHTSite.alt_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispreferred_locatorNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.preferred_locatorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpreferred_locatorNull()
            Me(Me.tableHTSite.preferred_locatorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableHTSite.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableHTSite.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableHTSite.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
End Namespace
