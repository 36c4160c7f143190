Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    ''' <summary>
    ''' Handler signature for Address row changes: sender arrives typed as Object, and e carries the
    ''' affected AddressRow together with the DataRowAction describing what happened to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AddressRowChangeEventHandler(ByVal sender As Object, ByVal e As AddressRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Alias row changes; e exposes the AliasRow and its DataRowAction, and
    ''' sender must be cast by the handler if it needs the source.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AliasRowChangeEventHandler(ByVal sender As Object, ByVal e As AliasRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Amplification row changes, receiving an AmplificationRowChangeEvent
    ''' that pairs the row with its action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AmplificationRowChangeEventHandler(ByVal sender As Object, ByVal e As AmplificationRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Audiogram row changes; e holds the AudiogramRow and the DataRowAction
    ''' that was applied.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub AudiogramRowChangeEventHandler(ByVal sender As Object, ByVal e As AudiogramRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Baby row changes, with the BabyRow and its action delivered through e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub BabyRowChangeEventHandler(ByVal sender As Object, ByVal e As BabyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Contact_Role row changes; the argument carries one Contact_RoleRow and
    ''' one DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Contact_RoleRowChangeEventHandler(ByVal sender As Object, ByVal e As Contact_RoleRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for E_mail row changes, receiving the E_mailRow and its action through e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub E_mailRowChangeEventHandler(ByVal sender As Object, ByVal e As E_mailRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Event row changes; e pairs the EventRow with the DataRowAction applied
    ''' to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub EventRowChangeEventHandler(ByVal sender As Object, ByVal e As EventRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Facility row changes, with the FacilityRow and its action carried by
    ''' e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub FacilityRowChangeEventHandler(ByVal sender As Object, ByVal e As FacilityRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Hearing_Disposition row changes; e exposes the row and the action as
    ''' read-only properties.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Hearing_DispositionRowChangeEventHandler(ByVal sender As Object, ByVal e As Hearing_DispositionRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Insurance_Policy row changes, receiving the Insurance_PolicyRow and
    ''' its DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Insurance_PolicyRowChangeEventHandler(ByVal sender As Object, ByVal e As Insurance_PolicyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Letter_Copy row changes; e carries the Letter_CopyRow and its action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Letter_CopyRowChangeEventHandler(ByVal sender As Object, ByVal e As Letter_CopyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Party row changes, with the PartyRow and its DataRowAction delivered
    ''' in e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub PartyRowChangeEventHandler(ByVal sender As Object, ByVal e As PartyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Person_Assigned_Medical_ID row changes; e holds that row and the
    ''' action applied to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Person_Assigned_Medical_IDRowChangeEventHandler(ByVal sender As Object, ByVal e As Person_Assigned_Medical_IDRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Person_Has_Ethnicity row changes, receiving the row and its
    ''' DataRowAction through e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Person_Has_EthnicityRowChangeEventHandler(ByVal sender As Object, ByVal e As Person_Has_EthnicityRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Person_Has_Race row changes; e pairs the Person_Has_RaceRow with its
    ''' action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Person_Has_RaceRowChangeEventHandler(ByVal sender As Object, ByVal e As Person_Has_RaceRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Person_Reads_Language row changes, with the row and action exposed
    ''' read-only by e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Person_Reads_LanguageRowChangeEventHandler(ByVal sender As Object, ByVal e As Person_Reads_LanguageRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Person row changes; e carries the PersonRow and the DataRowAction
    ''' applied to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub PersonRowChangeEventHandler(ByVal sender As Object, ByVal e As PersonRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for System_Person row changes, receiving the System_PersonRow and its
    ''' action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub System_PersonRowChangeEventHandler(ByVal sender As Object, ByVal e As System_PersonRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Phone_Number row changes; e holds the Phone_NumberRow and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Phone_NumberRowChangeEventHandler(ByVal sender As Object, ByVal e As Phone_NumberRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Property row changes, with the PropertyRow and its action carried by
    ''' e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub PropertyRowChangeEventHandler(ByVal sender As Object, ByVal e As PropertyRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Recommended_Action row changes; e pairs that row with the
    ''' DataRowAction applied.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Recommended_ActionRowChangeEventHandler(ByVal sender As Object, ByVal e As Recommended_ActionRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Risk_Indicator_Result row changes, receiving the row and its action in
    ''' e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Risk_Indicator_ResultRowChangeEventHandler(ByVal sender As Object, ByVal e As Risk_Indicator_ResultRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Risk_Indicators row changes; e exposes the Risk_IndicatorsRow and its
    ''' action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Risk_IndicatorsRowChangeEventHandler(ByVal sender As Object, ByVal e As Risk_IndicatorsRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for State_History_Record row changes, with the row and its DataRowAction
    ''' delivered in e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub State_History_RecordRowChangeEventHandler(ByVal sender As Object, ByVal e As State_History_RecordRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Test row changes; e carries the TestRow and the action applied to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TestRowChangeEventHandler(ByVal sender As Object, ByVal e As TestRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Transfer row changes, receiving the TransferRow and its DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub TransferRowChangeEventHandler(ByVal sender As Object, ByVal e As TransferRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Frequency_Measurement row changes; e holds the row and its action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Frequency_MeasurementRowChangeEventHandler(ByVal sender As Object, ByVal e As Frequency_MeasurementRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Match_Candidate row changes, with the Match_CandidateRow and its
    ''' action carried by e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Match_CandidateRowChangeEventHandler(ByVal sender As Object, ByVal e As Match_CandidateRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Most_Conclusive_Result row changes; e pairs the row with the
    ''' DataRowAction applied.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Most_Conclusive_ResultRowChangeEventHandler(ByVal sender As Object, ByVal e As Most_Conclusive_ResultRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Change_log row changes, receiving the Change_logRow and its action
    ''' through e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Change_logRowChangeEventHandler(ByVal sender As Object, ByVal e As Change_logRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Enrollment row changes; e carries the EnrollmentRow and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub EnrollmentRowChangeEventHandler(ByVal sender As Object, ByVal e As EnrollmentRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Party_Known_To_Facility row changes, with that row and its action
    ''' delivered in e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Party_Known_To_FacilityRowChangeEventHandler(ByVal sender As Object, ByVal e As Party_Known_To_FacilityRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Contact_Role_Type row changes; e exposes the row and the action as
    ''' read-only values.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Contact_Role_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Contact_Role_TypeRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Insurance_Type row changes, receiving the Insurance_TypeRow and its
    ''' action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Insurance_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Insurance_TypeRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Nursery_Level row changes; e holds the Nursery_LevelRow and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Nursery_LevelRowChangeEventHandler(ByVal sender As Object, ByVal e As Nursery_LevelRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Object_Property_Name row changes, with the row and its action carried
    ''' by e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Object_Property_NameRowChangeEventHandler(ByVal sender As Object, ByVal e As Object_Property_NameRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Race row changes; e pairs the RaceRow with the action applied to it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub RaceRowChangeEventHandler(ByVal sender As Object, ByVal e As RaceRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Ethnicity row changes, receiving the EthnicityRow and its
    ''' DataRowAction.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub EthnicityRowChangeEventHandler(ByVal sender As Object, ByVal e As EthnicityRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for World_Language row changes; e carries the World_LanguageRow and its
    ''' action.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub World_LanguageRowChangeEventHandler(ByVal sender As Object, ByVal e As World_LanguageRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Tracking_Status_History_Record row changes, with that row and its
    ''' action delivered in e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Tracking_Status_History_RecordRowChangeEventHandler(ByVal sender As Object, ByVal e As Tracking_Status_History_RecordRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Baby_Classification row changes; e holds the row and the DataRowAction
    ''' applied.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Baby_ClassificationRowChangeEventHandler(ByVal sender As Object, ByVal e As Baby_ClassificationRowChangeEvent)
    
    ''' <summary>
    ''' Handler signature for Exporting_Facility row changes, receiving the Exporting_FacilityRow
    ''' and its action through e.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Exporting_FacilityRowChangeEventHandler(ByVal sender As Object, ByVal e As Exporting_FacilityRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AddressRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row this argument describes; it is private and written only by the constructor, so it
        ''' stays the same object for the whole life of the argument.
        ''' </summary>
        Private eventRow As AddressRow
        
        ''' <summary>
        ''' One DataRowAction member, for example Add, Change, Delete, Commit or Rollback, stored as
        ''' given with no check that it suits the row's current state.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both values in one step, since no other member changes them later; a Nothing row is
        ''' accepted without complaint and comes back out of Row as Nothing. DebuggerNonUserCode
        ''' makes the debugger step over this body by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AddressRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs keeps no data of its own, so the base call only finishes construction
            ' before the two fields are set.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' There is no setter, so every reader of this argument sees the row passed at
        ''' construction; for example, an argument built with row r and DataRowAction.Add returns r
        ''' here and Add from Action.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AddressRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before touching Row's values: once a row is in the Deleted state, ADO.NET
        ''' throws when its current values are read, so Delete here means only original values can
        ''' be relied on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AliasRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row handed to the constructor; private and never reassigned, so Row always
        ''' returns this same value.
        ''' </summary>
        Private eventRow As AliasRow
        
        ''' <summary>
        ''' What happened to the row, kept exactly as passed; any DataRowAction member is accepted,
        ''' including Nothing, which means no change.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only place the two fields are written, so the argument is fixed once this returns;
        ''' neither parameter is checked.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AliasRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AliasRow
            Get
                ' Same value on every call, because eventRow is assigned only in the constructor.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets a handler tell Add from Change or Rollback without inspecting the row itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AmplificationRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected row as given by the caller; it may be Nothing, because the constructor stores
        ''' it without a check.
        ''' </summary>
        Private eventRow As AmplificationRow
        
        ''' <summary>
        ''' Stored DataRowAction; nothing in this class limits it to a subset of the enum.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores row and action as passed; a Nothing row is not rejected here and only surfaces
        ''' when a handler dereferences Row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AmplificationRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only access to the stored row; with no setter, a handler cannot replace it for
        ''' later readers of the same argument.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AmplificationRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before reading the row; for Delete, reading the deleted row's current
        ''' values throws in ADO.NET.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class AudiogramRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns; only the constructor assigns it, so it never changes once the
        ''' argument exists.
        ''' </summary>
        Private eventRow As AudiogramRow
        
        ''' <summary>
        ''' Action applied to the row, held unchanged for the argument's lifetime.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures both values once; the debugger steps over this body by default because of
        ''' DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As AudiogramRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            ' Row is stored before the action; the order does not matter, because nothing reads
            ' either field until the constructor returns.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As AudiogramRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored action; it may be any DataRowAction member, so handlers should allow
        ''' for values such as ChangeOriginal or ChangeCurrentAndOriginal as well as the common
        ''' ones.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class BabyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written once by the constructor and afterwards only read through
        ''' Row.
        ''' </summary>
        Private eventRow As BabyRow
        
        ''' <summary>
        ''' DataRowAction passed at construction, for example Add for a new row or Delete for a
        ''' removed one.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Fills both fields and does nothing else; no argument is validated, so a Nothing row
        ''' passes through unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As BabyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As BabyRow
            Get
                ' Always the constructor's row, since no member reassigns the field.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Tells handlers which change happened; test it before reading values from Row, because a
        ''' row in the Deleted state throws when its current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Contact_RoleRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row supplied to the constructor and kept for the argument's lifetime; it is Nothing if
        ''' Nothing was passed.
        ''' </summary>
        Private eventRow As Contact_RoleRow
        
        ''' <summary>
        ''' Action describing the change, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Contact_RoleRow, ByVal action As Global.System.Data.DataRowAction)
            ' The EventArgs base takes no arguments and holds no data, so this call only keeps
            ' construction order before the fields are set.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only: the row returned here is fixed at construction, so every reader of the same
        ''' argument sees the same value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Contact_RoleRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets a handler skip work it does not need, e.g. reacting only to Add and ignoring
        ''' Commit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class E_mailRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row; only the constructor writes this private field.
        ''' </summary>
        Private eventRow As E_mailRow
        
        ''' <summary>
        ''' DataRowAction as given; any enum member, including Nothing, is stored.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Records row and action once; after this, the argument cannot change because no member
        ''' writes either field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As E_mailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As E_mailRow
            Get
                ' Same reference on every read, since eventRow never changes after construction.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this first: a Delete action means the row's current values may already be
        ''' unreadable, and ADO.NET throws if they are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class EventRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event is about; it is set once by the constructor and never reassigned.
        ''' </summary>
        Private eventRow As EventRow
        
        ''' <summary>
        ''' What was done to the row, kept exactly as the constructor received it.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores the two values with no null or range check; the debugger steps over this body by
        ''' default because of DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As EventRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' No setter exists, so handlers cannot substitute a different row for later readers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As EventRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored action; for example, an argument built with DataRowAction.Change
        ''' returns Change on every read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class FacilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written only in the constructor; it may be Nothing.
        ''' </summary>
        Private eventRow As FacilityRow
        
        ''' <summary>
        ''' DataRowAction value held without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both fields once, and nothing later changes them; a Nothing row is accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As FacilityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As FacilityRow
            Get
                ' Returns the constructor's row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Handlers should branch on this before reading Row; a row in the Deleted state throws in
        ''' ADO.NET when its current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Hearing_DispositionRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row handed to the constructor, unchanged afterwards.
        ''' </summary>
        Private eventRow As Hearing_DispositionRow
        
        ''' <summary>
        ''' Action applied to the row; any DataRowAction member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Hearing_DispositionRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs carries no state, so this base call adds nothing beyond ordinary
            ' construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only view of the stored row; there is no setter, so the value is fixed for all
        ''' readers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Hearing_DispositionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets a handler tell an Add from a Change, Delete, Commit or Rollback without inspecting
        ''' the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Insurance_PolicyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected row, stored as passed; Nothing is possible because the constructor does not
        ''' check it.
        ''' </summary>
        Private eventRow As Insurance_PolicyRow
        
        ''' <summary>
        ''' DataRowAction for the change, kept for the argument's lifetime.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only writer of both fields, so the argument is fixed once constructed;
        ''' DebuggerNonUserCode makes the debugger step over it by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Insurance_PolicyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Insurance_PolicyRow
            Get
                ' Same value on every call, since the field is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row's values; a row in the Deleted state throws in ADO.NET
        ''' when its current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Letter_CopyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row this argument describes; it is written only by the constructor.
        ''' </summary>
        Private eventRow As Letter_CopyRow
        
        ''' <summary>
        ''' Stored DataRowAction, with no check that it matches the row's state.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures row and action; neither is validated, so a Nothing row later comes back from
        ''' Row as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Letter_CopyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' No setter, so every reader of this argument sees the row given at construction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Letter_CopyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the action fixed at construction; for example, a Rollback here means the row's
        ''' pending change was undone rather than applied.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class PartyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private reference to the affected row; no member other than the constructor writes it.
        ''' </summary>
        Private eventRow As PartyRow
        
        ''' <summary>
        ''' What happened to the row, as any DataRowAction member.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As PartyRow, ByVal action As Global.System.Data.DataRowAction)
            ' The parameterless EventArgs constructor has nothing to initialize, so the base call
            ' only completes construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only access to the stored row; it stays the same for all handlers sharing this
        ''' argument.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As PartyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before touching the row's fields; for Delete, reading the deleted row's
        ''' current values throws in ADO.NET.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Person_Assigned_Medical_IDRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row supplied to the constructor and never reassigned; it may be Nothing.
        ''' </summary>
        Private eventRow As Person_Assigned_Medical_IDRow
        
        ''' <summary>
        ''' Action stored as given, without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Fills both fields once; the debugger steps over this body by default because of
        ''' DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Person_Assigned_Medical_IDRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Person_Assigned_Medical_IDRow
            Get
                ' Always the row passed at construction, because eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers react selectively, e.g. only to Add or Change, and ignore Commit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Person_Has_EthnicityRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row; private and set only by the constructor.
        ''' </summary>
        Private eventRow As Person_Has_EthnicityRow
        
        ''' <summary>
        ''' DataRowAction describing the change; the constructor accepts any member.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores row and action without checks; a Nothing row is kept as Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Person_Has_EthnicityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Person_Has_EthnicityRow
            Get
                ' Same reference every time, since nothing reassigns the field after construction.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row; a row in the Deleted state throws in ADO.NET when its
        ''' current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Person_Has_RaceRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns, fixed at construction.
        ''' </summary>
        Private eventRow As Person_Has_RaceRow
        
        ''' <summary>
        ''' Stored action for the row; values such as ChangeOriginal are possible as well as Add or
        ''' Delete.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only place the two fields are written, so the argument cannot change after this returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Person_Has_RaceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only: with no setter, handlers cannot swap the row seen by other readers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Person_Has_RaceRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored action; for example, an argument created with DataRowAction.Delete
        ''' returns Delete here on every read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Person_Reads_LanguageRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written once by the constructor; it may be Nothing.
        ''' </summary>
        Private eventRow As Person_Reads_LanguageRow
        
        ''' <summary>
        ''' DataRowAction value held without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Person_Reads_LanguageRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs holds no data, so this base call only keeps construction order ahead of
            ' the field assignments.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Returns the stored row; repeated reads always give the same result.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Person_Reads_LanguageRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before reading row values; Delete warns that the row's current values may
        ''' throw when read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class PersonRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row handed to the constructor; private and never reassigned.
        ''' </summary>
        Private eventRow As PersonRow
        
        ''' <summary>
        ''' What happened to the row, kept exactly as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both values once with no null or range check; DebuggerNonUserCode makes the
        ''' debugger step over this body by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As PersonRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As PersonRow
            Get
                ' Same row on every call, because only the constructor writes eventRow.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets a handler tell which change occurred, e.g. Add versus Change, without inspecting
        ''' the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class System_PersonRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected row as given; Nothing is stored unchanged if passed.
        ''' </summary>
        Private eventRow As System_PersonRow
        
        ''' <summary>
        ''' DataRowAction for the change; any enum member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Records the row and action; no member changes them afterwards, so all readers see the
        ''' same pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As System_PersonRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' Read-only property over the stored row; there is no setter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As System_PersonRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row's current values; a row in the Deleted state throws in
        ''' ADO.NET when they are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Phone_NumberRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row this argument describes; only the constructor writes it.
        ''' </summary>
        Private eventRow As Phone_NumberRow
        
        ''' <summary>
        ''' Action applied to the row, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Fills both fields and nothing else; a Nothing row is not rejected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Phone_NumberRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Phone_NumberRow
            Get
                ' Always the constructor's row, since eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored action; e.g. Commit here means pending changes to the row were
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class PropertyRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns, fixed for the argument's lifetime.
        ''' </summary>
        Private eventRow As PropertyRow
        
        ''' <summary>
        ''' Stored DataRowAction; the class places no limit on which member it holds.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As PropertyRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs carries no state, so the base call adds nothing beyond normal
            ' construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' No setter exists, so every reader sees the row passed at construction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As PropertyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this first; for Delete, reading the deleted row's current values throws in
        ''' ADO.NET.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Recommended_ActionRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private reference to the affected row; it may be Nothing, because the constructor stores
        ''' it without a check.
        ''' </summary>
        Private eventRow As Recommended_ActionRow
        
        ''' <summary>
        ''' What happened to the row, held as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only writer of the two fields; the debugger steps over this body by default because of
        ''' DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Recommended_ActionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Recommended_ActionRow
            Get
                ' Same value on every call, since the field is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers filter by change kind, for example acting on Add and Change but ignoring
        ''' Rollback.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Risk_Indicator_ResultRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row supplied to the constructor and kept unchanged.
        ''' </summary>
        Private eventRow As Risk_Indicator_ResultRow
        
        ''' <summary>
        ''' DataRowAction describing the change; any member, including Nothing, is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores row and action once with no validation, so the argument is fixed after this
        ''' returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Risk_Indicator_ResultRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Risk_Indicator_ResultRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row; a row in the Deleted state throws in ADO.NET when its
        ''' current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Risk_IndicatorsRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row; private and written only in the constructor.
        ''' </summary>
        Private eventRow As Risk_IndicatorsRow
        
        ''' <summary>
        ''' Action for the row, stored exactly as given.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Risk_IndicatorsRow, ByVal action As Global.System.Data.DataRowAction)
            ' The parameterless EventArgs constructor holds no data, so this call only completes
            ' construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Risk_IndicatorsRow
            Get
                ' Same row every time, because nothing reassigns eventRow.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the fixed action; for example, Change means an existing row's values were
        ''' edited.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class State_History_RecordRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event is about; set once by the constructor.
        ''' </summary>
        Private eventRow As State_History_RecordRow
        
        ''' <summary>
        ''' Stored DataRowAction, without a check that it fits the row's state.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Captures row and action; a Nothing row is accepted and returned by Row as Nothing.
        ''' DebuggerNonUserCode makes the debugger step over it by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As State_History_RecordRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As State_History_RecordRow
            Get
                ' Always the constructor's row, since eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before touching row values; for Delete, reading current values of the
        ''' deleted row throws in ADO.NET.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class TestRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written only by the constructor.
        ''' </summary>
        Private eventRow As TestRow
        
        ''' <summary>
        ''' What was done to the row, held without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both fields once; no member changes them later.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As TestRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As TestRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers tell the change kind, e.g. Add versus Delete, without inspecting the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class TransferRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Affected row as passed; Nothing is stored unchanged.
        ''' </summary>
        Private eventRow As TransferRow
        
        ''' <summary>
        ''' DataRowAction for the change; any member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As TransferRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs has no state of its own, so the base call only keeps construction order.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As TransferRow
            Get
                ' Same reference on every read, since the field is fixed at construction.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this first; a row in the Deleted state throws in ADO.NET when its current values
        ''' are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Frequency_MeasurementRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row handed to the constructor, unchanged afterwards.
        ''' </summary>
        Private eventRow As Frequency_MeasurementRow
        
        ''' <summary>
        ''' Stored action, kept exactly as given.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only writer of both fields; the debugger steps over this body by default because of
        ''' DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Frequency_MeasurementRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Frequency_MeasurementRow
            Get
                ' Always the constructor's row, because eventRow is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the stored action; values such as ChangeCurrentAndOriginal can appear, not only
        ''' Add, Change or Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Match_CandidateRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns; private and set only in the constructor.
        ''' </summary>
        Private eventRow As Match_CandidateRow
        
        ''' <summary>
        ''' DataRowAction describing the change, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Records row and action with no checks; a Nothing row passes through to Row unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Match_CandidateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Match_CandidateRow
            Get
                ' Same value on every call, since no member reassigns the field.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before reading row values; for Delete, the deleted row's current values
        ''' throw in ADO.NET when read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Most_Conclusive_ResultRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private reference to the affected row, written once by the constructor.
        ''' </summary>
        Private eventRow As Most_Conclusive_ResultRow
        
        ''' <summary>
        ''' Action applied to the row; any enum member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Most_Conclusive_ResultRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs holds no data, so this base call adds nothing beyond construction order.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Most_Conclusive_ResultRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers react only to the change kinds they care about, e.g. Add and Change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Change_logRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row supplied to the constructor; it may be Nothing, since no check is made.
        ''' </summary>
        Private eventRow As Change_logRow
        
        ''' <summary>
        ''' What happened to the row, held as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both fields once, so the argument is fixed after construction; DebuggerNonUserCode
        ''' makes the debugger step over it by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Change_logRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Change_logRow
            Get
                ' Always the constructor's row, since eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row; a row in the Deleted state throws in ADO.NET when its
        ''' current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class EnrollmentRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row; private and never reassigned.
        ''' </summary>
        Private eventRow As EnrollmentRow
        
        ''' <summary>
        ''' Stored DataRowAction; no subset of the enum is enforced.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores row and action without validation; nothing changes them afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As EnrollmentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As EnrollmentRow
            Get
                ' Same reference every time, because only the constructor writes the field.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the fixed action; for example, an argument built with DataRowAction.Add returns
        ''' Add on every read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Party_Known_To_FacilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event is about, fixed at construction.
        ''' </summary>
        Private eventRow As Party_Known_To_FacilityRow
        
        ''' <summary>
        ''' Action for the row, stored exactly as given.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Party_Known_To_FacilityRow, ByVal action As Global.System.Data.DataRowAction)
            ' The EventArgs base has nothing to initialize, so this call only completes
            ' construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Party_Known_To_FacilityRow
            Get
                ' Always the row passed in, since eventRow is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this first; for Delete, reading the deleted row's current values throws in
        ''' ADO.NET.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Contact_Role_TypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written only by the constructor; it may be Nothing.
        ''' </summary>
        Private eventRow As Contact_Role_TypeRow
        
        ''' <summary>
        ''' What happened to the row, held without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only place the two fields are written; the debugger steps over it by default because of
        ''' DebuggerNonUserCode.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Contact_Role_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Contact_Role_TypeRow
            Get
                ' Same value on every call, since the field has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers tell Add from Change, Delete, Commit or Rollback without inspecting the
        ''' row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Insurance_TypeRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row as given by the caller.
        ''' </summary>
        Private eventRow As Insurance_TypeRow
        
        ''' <summary>
        ''' DataRowAction describing the change; any member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Records row and action once with no checks, so a Nothing row is kept.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Insurance_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Insurance_TypeRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row's values; a row in the Deleted state throws in ADO.NET
        ''' when its current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Nursery_LevelRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns; private and set only in the constructor.
        ''' </summary>
        Private eventRow As Nursery_LevelRow
        
        ''' <summary>
        ''' Stored action for the row, kept as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Nursery_LevelRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs carries no data, so the base call only keeps construction order.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Nursery_LevelRow
            Get
                ' Same reference every time, because eventRow is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the fixed action; for example, Rollback means a pending change to the row was
        ''' undone.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Object_Property_NameRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private reference to the affected row, written once by the constructor.
        ''' </summary>
        Private eventRow As Object_Property_NameRow
        
        ''' <summary>
        ''' DataRowAction for the change, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both fields and nothing else; neither argument is checked. DebuggerNonUserCode
        ''' makes the debugger step over it by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Object_Property_NameRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Object_Property_NameRow
            Get
                ' Always the constructor's row, since no member writes the field again.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before touching row values; for Delete, the deleted row's current values
        ''' throw in ADO.NET when read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class RaceRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the row handed to the constructor; it may be Nothing.
        ''' </summary>
        Private eventRow As RaceRow
        
        ''' <summary>
        ''' What happened to the row; any DataRowAction member is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Stores row and action once, so every reader of this argument sees the same pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As RaceRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As RaceRow
            Get
                ' Same value on every call, since eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers react selectively, for example only to Delete.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class EthnicityRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event is about, fixed at construction.
        ''' </summary>
        Private eventRow As EthnicityRow
        
        ''' <summary>
        ''' Stored action, kept exactly as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As EthnicityRow, ByVal action As Global.System.Data.DataRowAction)
            ' EventArgs holds no state, so this base call only completes construction.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As EthnicityRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this first; a row in the Deleted state throws in ADO.NET when its current values
        ''' are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class World_LanguageRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private row reference, written only by the constructor.
        ''' </summary>
        Private eventRow As World_LanguageRow
        
        ''' <summary>
        ''' DataRowAction describing the change, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Only writer of both fields; a Nothing row is accepted. DebuggerNonUserCode makes the
        ''' debugger step over this body by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As World_LanguageRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As World_LanguageRow
            Get
                ' Same reference on every read, because the field is never reassigned.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the fixed action; for example, Commit means pending changes to the row were
        ''' accepted.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Tracking_Status_History_RecordRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Holds the affected row; set once by the constructor.
        ''' </summary>
        Private eventRow As Tracking_Status_History_RecordRow
        
        ''' <summary>
        ''' Action applied to the row; any enum member, including Nothing, is accepted.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Records row and action with no checks; nothing changes them afterwards.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Tracking_Status_History_RecordRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Tracking_Status_History_RecordRow
            Get
                ' Always the constructor's row, since eventRow has no other writer.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Branch on this before reading Row; for Delete, the deleted row's current values throw in
        ''' ADO.NET when read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Baby_ClassificationRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row the event concerns; it may be Nothing, because the constructor stores it unchecked.
        ''' </summary>
        Private eventRow As Baby_ClassificationRow
        
        ''' <summary>
        ''' What happened to the row, held as passed.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Baby_ClassificationRow, ByVal action As Global.System.Data.DataRowAction)
            ' The parameterless EventArgs constructor holds no data, so this call only keeps
            ' construction order.
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Baby_ClassificationRow
            Get
                ' Same value on every call, since the field is fixed at construction.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Lets handlers tell the change kind, e.g. Add versus Change, without inspecting the row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Exporting_FacilityRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Private reference to the affected row, written only by the constructor.
        ''' </summary>
        Private eventRow As Exporting_FacilityRow
        
        ''' <summary>
        ''' DataRowAction for the change, stored without validation.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Sets both fields once, so the argument is fixed after this returns; DebuggerNonUserCode
        ''' makes the debugger step over it by default.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Exporting_FacilityRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Exporting_FacilityRow
            Get
                ' Returns the stored row; repeated reads always give the same result.
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' Check this before reading Row's values; a row in the Deleted state throws in ADO.NET
        ''' when its current values are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
End Namespace
