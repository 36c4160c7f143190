Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Partial Public Class Party_Known_To_FacilityRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property party_id() As System.Guid
            Get
                Dim value As Object = Me(Me.tableParty_Known_To_Facility.party_idColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableParty_Known_To_Facility.party_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property facility_id() As System.Guid
            Get
                Dim value As Object = Me(Me.tableParty_Known_To_Facility.facility_idColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableParty_Known_To_Facility.facility_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableParty_Known_To_Facility.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Party_Known_To_Facility' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableParty_Known_To_Facility.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableParty_Known_To_Facility.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Party_Known_To_Facility' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableParty_Known_To_Facility.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableParty_Known_To_Facility.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Party_Known_To_Facility' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableParty_Known_To_Facility.merge_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableParty_Known_To_Facility.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableParty_Known_To_Facility.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableParty_Known_To_Facility.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableParty_Known_To_Facility.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            Return Me.IsNull(Me.tableParty_Known_To_Facility.merge_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            Me(Me.tableParty_Known_To_Facility.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Contact_Role_TypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableContact_Role_Type As Contact_Role_TypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableContact_Role_Type = CType(Me.Table,Contact_Role_TypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property code() As System.Guid
            Get
                Dim value As Object = Me(Me.tableContact_Role_Type.codeColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableContact_Role_Type.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_code' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.alt_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableContact_Role_Type.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableContact_Role_Type.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableContact_Role_Type.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableContact_Role_Type.visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_order' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.merge_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property relation_used_for() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.relation_used_forColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'relation_used_for' in table 'Contact_Role_Type' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.relation_used_forColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableContact_Role_Type.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Contact_Role_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableContact_Role_Type.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.alt_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableContact_Role_Type.alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableContact_Role_Type.date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.list_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableContact_Role_Type.list_orderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.merge_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            Me(Me.tableContact_Role_Type.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isrelation_used_forNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.relation_used_forColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setrelation_used_forNull()
            Me(Me.tableContact_Role_Type.relation_used_forColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableContact_Role_Type.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableContact_Role_Type.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableContact_Role_Type.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Insurance_TypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableInsurance_Type As Insurance_TypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInsurance_Type = CType(Me.Table,Insurance_TypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property code() As System.Guid
            Get
                Dim value As Object = Me(Me.tableInsurance_Type.codeColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableInsurance_Type.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_code' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.alt_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableInsurance_Type.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableInsurance_Type.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableInsurance_Type.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableInsurance_Type.visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_order' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property merge_status() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.merge_statusColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_status' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.merge_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.alt_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableInsurance_Type.alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableInsurance_Type.date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.list_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableInsurance_Type.list_orderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismerge_statusNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.merge_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmerge_statusNull()
            Me(Me.tableInsurance_Type.merge_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableInsurance_Type.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableInsurance_Type.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Nursery_LevelRow
        Inherits Global.System.Data.DataRow
        
        Private tableNursery_Level As Nursery_LevelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNursery_Level = CType(Me.Table,Nursery_LevelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property code() As System.Guid
            Get
                Dim value As Object = Me(Me.tableNursery_Level.codeColumn)
                If (value Is Nothing) Then
                    Return New Global.System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableNursery_Level.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableNursery_Level.alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'alt_code' in table 'Nursery_Level' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNursery_Level.alt_codeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
