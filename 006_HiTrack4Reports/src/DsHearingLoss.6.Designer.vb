Option Strict Off
Option Explicit On

Partial Public Class DsHearingLoss
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class methodRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As methodRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As methodRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As methodRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HearingLossResultRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As HearingLossResultRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As HearingLossResultRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As HearingLossResultRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EnrollmentRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As EnrollmentRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EnrollmentRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EnrollmentRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the method that will handle the <see cref="methodRowChanged"/> event.
    '''</summary>
    Public Delegate Sub methodRowChangeEventHandler(ByVal sender As Object, ByVal e As methodRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="headerRowChanged"/> event.
    '''</summary>
    Public Delegate Sub headerRowChangeEventHandler(ByVal sender As Object, ByVal e As headerRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="criteriaRowChanged"/> event.
    '''</summary>
    Public Delegate Sub criteriaRowChangeEventHandler(ByVal sender As Object, ByVal e As criteriaRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="Inp_summaryRowChanged"/> event.
    '''</summary>
    Public Delegate Sub Inp_summaryRowChangeEventHandler(ByVal sender As Object, ByVal e As Inp_summaryRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="Outp_summaryRowChanged"/> event.
    '''</summary>
    Public Delegate Sub Outp_summaryRowChangeEventHandler(ByVal sender As Object, ByVal e As Outp_summaryRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="Nursery_summaryRowChanged"/> event.
    '''</summary>
    Public Delegate Sub Nursery_summaryRowChangeEventHandler(ByVal sender As Object, ByVal e As Nursery_summaryRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="HearingLossResultRowChanged"/> event.
    '''</summary>
    Public Delegate Sub HearingLossResultRowChangeEventHandler(ByVal sender As Object, ByVal e As HearingLossResultRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="EnrollmentRowChanged"/> event.
    '''</summary>
    Public Delegate Sub EnrollmentRowChangeEventHandler(ByVal sender As Object, ByVal e As EnrollmentRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the <see cref="BabyInfoRowChanged"/> event.
    '''</summary>
    Public Delegate Sub BabyInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As BabyInfoRowChangeEvent)
End Class
