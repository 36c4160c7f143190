Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DSProgramInfo
    Inherits BaseDataSet
    
    Public Delegate Sub World_LanguageRowChangeEventHandler(ByVal sender As Object, ByVal e As World_LanguageRowChangeEvent)
    
    Public Delegate Sub Contact_Role_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Contact_Role_TypeRowChangeEvent)
    
    Public Delegate Sub Insurance_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Insurance_TypeRowChangeEvent)
    
    Public Delegate Sub RaceRowChangeEventHandler(ByVal sender As Object, ByVal e As RaceRowChangeEvent)
    
    Public Delegate Sub Tracking_StatusRowChangeEventHandler(ByVal sender As Object, ByVal e As Tracking_StatusRowChangeEvent)
    
    Public Delegate Sub EI_PARTYRowChangeEventHandler(ByVal sender As Object, ByVal e As EI_PARTYRowChangeEvent)
    
    Public Delegate Sub AudiologistRowChangeEventHandler(ByVal sender As Object, ByVal e As AudiologistRowChangeEvent)
    
    Public Delegate Sub ScreenerRowChangeEventHandler(ByVal sender As Object, ByVal e As ScreenerRowChangeEvent)
    
    Public Delegate Sub PhysicianRowChangeEventHandler(ByVal sender As Object, ByVal e As PhysicianRowChangeEvent)
    
    Public Delegate Sub EHDI_StageRowChangeEventHandler(ByVal sender As Object, ByVal e As EHDI_StageRowChangeEvent)
    
    Public Delegate Sub Test_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Test_TypeRowChangeEvent)
    
    Public Delegate Sub Test_ResultRowChangeEventHandler(ByVal sender As Object, ByVal e As Test_ResultRowChangeEvent)
    
    Public Delegate Sub Object_Property_NameRowChangeEventHandler(ByVal sender As Object, ByVal e As Object_Property_NameRowChangeEvent)
    
    Public Delegate Sub Nursery_LevelRowChangeEventHandler(ByVal sender As Object, ByVal e As Nursery_LevelRowChangeEvent)
    
    Public Delegate Sub FacilityRowChangeEventHandler(ByVal sender As Object, ByVal e As FacilityRowChangeEvent)
    
    Public Delegate Sub Exporting_FacilityRowChangeEventHandler(ByVal sender As Object, ByVal e As Exporting_FacilityRowChangeEvent)
    
    Partial Public Class Object_Property_NameRow
        Inherits Global.System.Data.DataRow
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableObject_Property_Name.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableObject_Property_Name.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableObject_Property_Name.list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_order' in table 'Object_Property_Name' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableObject_Property_Name.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableObject_Property_Name.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableObject_Property_Name.alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableObject_Property_Name.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableObject_Property_Name.list_orderColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Nursery_LevelRow
        Inherits Global.System.Data.DataRow
        
        Private tableNursery_Level As Nursery_LevelDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNursery_Level = CType(Me.Table,Nursery_LevelDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As Global.System.Guid
            Get
                Return CType(Me(Me.tableNursery_Level.codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableNursery_Level.codeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Return CType(Me(Me.tableNursery_Level.descriptionColumn),String)
            End Get
            Set
                Me(Me.tableNursery_Level.descriptionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableNursery_Level.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableNursery_Level.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableNursery_Level.list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'list_order' in table 'Nursery_Level' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNursery_Level.list_orderColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_codeNull() As Boolean
            Return Me.IsNull(Me.tableNursery_Level.alt_codeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_codeNull()
            Me(Me.tableNursery_Level.alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islist_orderNull() As Boolean
            Return Me.IsNull(Me.tableNursery_Level.list_orderColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlist_orderNull()
            Me(Me.tableNursery_Level.list_orderColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FacilityRow
        Inherits Global.System.Data.DataRow
        
        Private tableFacility As FacilityDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFacility = CType(Me.Table,FacilityDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableFacility.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableFacility.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property visibility() As Short
            Get
                Return CType(Me(Me.tableFacility.visibilityColumn),Short)
            End Get
            Set
                Me(Me.tableFacility.visibilityColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isparty_nameNull() As Boolean
            Return Me.IsNull(Me.tableFacility.party_nameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setparty_nameNull()
            Me(Me.tableFacility.party_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isalt_idNull() As Boolean
            Return Me.IsNull(Me.tableFacility.alt_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setalt_idNull()
            Me(Me.tableFacility.alt_idColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Exporting_FacilityRow
        Inherits Global.System.Data.DataRow
        
        Private tableExporting_Facility As Exporting_FacilityDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableExporting_Facility = CType(Me.Table,Exporting_FacilityDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tableExporting_Facility.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'Exporting_Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableExporting_Facility.idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property protocol_used() As String
            Get
                Try 
                    Return CType(Me(Me.tableExporting_Facility.protocol_usedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'protocol_used' in table 'Exporting_Facility' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableExporting_Facility.protocol_usedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableExporting_Facility.idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tableExporting_Facility.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprotocol_usedNull() As Boolean
            Return Me.IsNull(Me.tableExporting_Facility.protocol_usedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprotocol_usedNull()
            Me(Me.tableExporting_Facility.protocol_usedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class World_LanguageRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As World_LanguageRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As World_LanguageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As World_LanguageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Contact_Role_TypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Contact_Role_TypeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Contact_Role_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Contact_Role_TypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Insurance_TypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Insurance_TypeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Insurance_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Insurance_TypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RaceRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As RaceRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As RaceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As RaceRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Tracking_StatusRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Tracking_StatusRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Tracking_StatusRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Tracking_StatusRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EI_PARTYRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EI_PARTYRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EI_PARTYRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EI_PARTYRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AudiologistRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AudiologistRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AudiologistRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AudiologistRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ScreenerRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As ScreenerRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As ScreenerRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As ScreenerRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PhysicianRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PhysicianRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PhysicianRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PhysicianRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EHDI_StageRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EHDI_StageRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EHDI_StageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EHDI_StageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_TypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Test_TypeRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Test_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Test_TypeRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Test_ResultRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Test_ResultRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Test_ResultRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Test_ResultRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Object_Property_NameRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Object_Property_NameRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Object_Property_NameRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Object_Property_NameRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Nursery_LevelRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Nursery_LevelRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Nursery_LevelRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Nursery_LevelRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FacilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As FacilityRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As FacilityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As FacilityRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Exporting_FacilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Exporting_FacilityRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Exporting_FacilityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Exporting_FacilityRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
