Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    Partial Public Class procTestListForBabyRowChangeEvent
        Inherits System.EventArgs
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procTestListForBabyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procTestListForBabyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents the method that will handle the row change events of an EHDI_StageRow.
    '''</summary>
    Public Delegate Sub EHDI_StageRowChangeEventHandler(ByVal sender As Object, ByVal e As EHDI_StageRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a Result_Computation_MethodRow.
    '''</summary>
    Public Delegate Sub Result_Computation_MethodRowChangeEventHandler(ByVal sender As Object, ByVal e As Result_Computation_MethodRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a TestResultsRow.
    '''</summary>
    Public Delegate Sub TestResultsRowChangeEventHandler(ByVal sender As Object, ByVal e As TestResultsRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a Test_Result_Ranking_RuleRow.
    '''</summary>
    Public Delegate Sub Test_Result_Ranking_RuleRowChangeEventHandler(ByVal sender As Object, ByVal e As Test_Result_Ranking_RuleRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a Test_TypeRow.
    '''</summary>
    Public Delegate Sub Test_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Test_TypeRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a procMCRsListForBabyRow.
    '''</summary>
    Public Delegate Sub procMCRsListForBabyRowChangeEventHandler(ByVal sender As Object, ByVal e As procMCRsListForBabyRowChangeEvent)
    
    '''<summary>
    '''Represents the method that will handle the row change events of a procTestListForBabyRow.
    '''</summary>
    Public Delegate Sub procTestListForBabyRowChangeEventHandler(ByVal sender As Object, ByVal e As procTestListForBabyRowChangeEvent)
    
End Class
End Namespace
