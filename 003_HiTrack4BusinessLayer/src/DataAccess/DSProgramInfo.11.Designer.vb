Option Strict Off
Option Explicit On

Imports System

Namespace DataAccess
Partial Public Class DSProgramInfo
    Inherits BaseDataSet
    
    
    Partial Public Class Insurance_TypeRow
        Inherits System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableInsurance_Type.list_orderColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'list_order' in table 'Insurance_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInsurance_Type.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableInsurance_Type.alt_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableInsurance_Type.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableInsurance_Type.list_orderColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RaceRow
        Inherits System.Data.DataRow
        
        Private tableRace As RaceDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRace = CType(Me.Table,RaceDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Dim value As Object = Me(Me.tableRace.codeColumn)
                If (value Is Nothing) Then
                    Return New System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableRace.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableRace.alt_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_code' in table 'Race' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRace.alt_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableRace.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableRace.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableRace.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableRace.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableRace.list_orderColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'list_order' in table 'Race' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRace.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableRace.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableRace.alt_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableRace.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableRace.list_orderColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Tracking_StatusRow
        Inherits System.Data.DataRow
        
        Private tableTracking_Status As Tracking_StatusDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTracking_Status = CType(Me.Table,Tracking_StatusDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Dim value As Object = Me(Me.tableTracking_Status.codeColumn)
                If (value Is Nothing) Then
                    Return New System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableTracking_Status.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status.alt_codeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_code' in table 'Tracking_Status' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status.alt_codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableTracking_Status.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableTracking_Status.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableTracking_Status.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableTracking_Status.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status.list_orderColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'list_order' in table 'Tracking_Status' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableTracking_Status.alt_codeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableTracking_Status.list_orderColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EI_PARTYRow
        Inherits System.Data.DataRow
        
        Private tableEI_PARTY As EI_PARTYDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEI_PARTY = CType(Me.Table,EI_PARTYDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Dim value As Object = Me(Me.tableEI_PARTY.idColumn)
                If (value Is Nothing) Then
                    Return New System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableEI_PARTY.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.alt_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_id' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.alt_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.last_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'last_name' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.last_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.first_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'first_name' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.first_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property organization() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.organizationColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'organization' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.organizationColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Short
            Get
                Return CType(Me(Me.tableEI_PARTY.list_orderColumn),Short)
            End Get
            Set
                Me(Me.tableEI_PARTY.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.Address_Line1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Address_Line1' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.Address_Line1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Address_Line2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.Address_Line2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Address_Line2' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.Address_Line2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property city() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.cityColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'city' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.cityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.stateColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'state' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.stateColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.zipColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'zip' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.zipColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone_number1() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.phone_number1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'phone_number1' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.phone_number1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email_address() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.email_addressColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'email_address' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.email_addressColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property marked() As Short
            Get
                Return CType(Me(Me.tableEI_PARTY.markedColumn),Short)
            End Get
            Set
                Me(Me.tableEI_PARTY.markedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableEI_PARTY.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableEI_PARTY.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property phone_number2() As String
            Get
                Try 
                    Return CType(Me(Me.tableEI_PARTY.phone_number2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'phone_number2' in table 'EI_PARTY' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEI_PARTY.phone_number2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_idNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.alt_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_idNull()
            Me(Me.tableEI_PARTY.alt_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islast_nameNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.last_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlast_nameNull()
            Me(Me.tableEI_PARTY.last_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfirst_nameNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.first_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfirst_nameNull()
            Me(Me.tableEI_PARTY.first_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsorganizationNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.organizationColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetorganizationNull()
            Me(Me.tableEI_PARTY.organizationColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line1Null() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.Address_Line1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line1Null()
            Me(Me.tableEI_PARTY.Address_Line1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAddress_Line2Null() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.Address_Line2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAddress_Line2Null()
            Me(Me.tableEI_PARTY.Address_Line2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscityNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.cityColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcityNull()
            Me(Me.tableEI_PARTY.cityColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstateNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.stateColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstateNull()
            Me(Me.tableEI_PARTY.stateColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IszipNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.zipColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetzipNull()
            Me(Me.tableEI_PARTY.zipColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isphone_number1Null() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.phone_number1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setphone_number1Null()
            Me(Me.tableEI_PARTY.phone_number1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemail_addressNull() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.email_addressColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemail_addressNull()
            Me(Me.tableEI_PARTY.email_addressColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isphone_number2Null() As Boolean
            Return Me.IsNull(Me.tableEI_PARTY.phone_number2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setphone_number2Null()
            Me(Me.tableEI_PARTY.phone_number2Column) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AudiologistRow
        Inherits System.Data.DataRow
        
        Private tableAudiologist As AudiologistDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAudiologist = CType(Me.Table,AudiologistDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Dim value As Object = Me(Me.tableAudiologist.idColumn)
                If (value Is Nothing) Then
                    Return New System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableAudiologist.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property organization() As String
            Get
                Try 
                    Return CType(Me(Me.tableAudiologist.organizationColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'organization' in table 'Audiologist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAudiologist.organizationColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property party_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableAudiologist.party_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'party_name' in table 'Audiologist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAudiologist.party_nameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property alt_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableAudiologist.alt_idColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'alt_id' in table 'Audiologist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAudiologist.alt_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property aud_sig() As String
            Get
                Try 
                    Return CType(Me(Me.tableAudiologist.aud_sigColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'aud_sig' in table 'Audiologist' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAudiologist.aud_sigColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableAudiologist.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableAudiologist.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Short
            Get
                Return CType(Me(Me.tableAudiologist.list_orderColumn),Short)
            End Get
            Set
                Me(Me.tableAudiologist.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsorganizationNull() As Boolean
            Return Me.IsNull(Me.tableAudiologist.organizationColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetorganizationNull()
            Me(Me.tableAudiologist.organizationColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isparty_nameNull() As Boolean
            Return Me.IsNull(Me.tableAudiologist.party_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setparty_nameNull()
            Me(Me.tableAudiologist.party_nameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_idNull() As Boolean
            Return Me.IsNull(Me.tableAudiologist.alt_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_idNull()
            Me(Me.tableAudiologist.alt_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isaud_sigNull() As Boolean
            Return Me.IsNull(Me.tableAudiologist.aud_sigColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setaud_sigNull()
            Me(Me.tableAudiologist.aud_sigColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class ScreenerRow
        Inherits System.Data.DataRow
        
        Private tableScreener As ScreenerDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableScreener = CType(Me.Table,ScreenerDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Dim value As Object = Me(Me.tableScreener.idColumn)
                If (value Is Nothing) Then
                    Return New System.Guid()
                Else
                    Return CType(value,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableScreener.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableScreener.last_nameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'last_name' in table 'Screener' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableScreener.last_nameColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
