Option Strict Off
Option Explicit On

Partial Public Class DsRiskIndicatorReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SummaryRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSummary_DxType_countRows() As Summary_DxType_countRow()
            If (Me.Table.ChildRelations("summary_DxType_count") Is Nothing) Then
                Return New Summary_DxType_countRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("summary_DxType_count")),Summary_DxType_countRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSummary_disType_countRows() As Summary_disType_countRow()
            If (Me.Table.ChildRelations("summary_disType_count") Is Nothing) Then
                Return New Summary_disType_countRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("summary_disType_count")),Summary_disType_countRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSummary_degreeType_countRows() As Summary_degreeType_countRow()
            If (Me.Table.ChildRelations("summary_degreeType_count") Is Nothing) Then
                Return New Summary_degreeType_countRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("summary_degreeType_count")),Summary_degreeType_countRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetNursery_summaryRows() As Nursery_summaryRow()
            If (Me.Table.ChildRelations("Summary_Nursery_summary") Is Nothing) Then
                Return New Nursery_summaryRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Summary_Nursery_summary")),Nursery_summaryRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetmethodRows() As methodRow()
            If (Me.Table.ChildRelations("Summary_method") Is Nothing) Then
                Return New methodRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("Summary_method")),methodRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Summary_gender_countRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary_gender_count As Summary_gender_countDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary_gender_count = CType(Me.Table,Summary_gender_countDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property totalCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_gender_count.totalCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'totalCount' in table 'Summary_gender_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_gender_count.totalCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maleCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_gender_count.maleCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maleCount' in table 'Summary_gender_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_gender_count.maleCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property femaleCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_gender_count.femaleCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'femaleCount' in table 'Summary_gender_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_gender_count.femaleCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property unspecifiedCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_gender_count.unspecifiedCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'unspecifiedCount' in table 'Summary_gender_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_gender_count.unspecifiedCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_gender_count.parentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'parentName' in table 'Summary_gender_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_gender_count.parentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SummaryRow() As SummaryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("summary_gender_count")),SummaryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("summary_gender_count"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstotalCountNull() As Boolean
            Return Me.IsNull(Me.tableSummary_gender_count.totalCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettotalCountNull()
            Me(Me.tableSummary_gender_count.totalCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaleCountNull() As Boolean
            Return Me.IsNull(Me.tableSummary_gender_count.maleCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaleCountNull()
            Me(Me.tableSummary_gender_count.maleCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfemaleCountNull() As Boolean
            Return Me.IsNull(Me.tableSummary_gender_count.femaleCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfemaleCountNull()
            Me(Me.tableSummary_gender_count.femaleCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsunspecifiedCountNull() As Boolean
            Return Me.IsNull(Me.tableSummary_gender_count.unspecifiedCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetunspecifiedCountNull()
            Me(Me.tableSummary_gender_count.unspecifiedCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparentNameNull() As Boolean
            Return Me.IsNull(Me.tableSummary_gender_count.parentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparentNameNull()
            Me(Me.tableSummary_gender_count.parentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Summary_risk_countRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary_risk_count As Summary_risk_countDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary_risk_count = CType(Me.Table,Summary_risk_countDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_risk_count.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'Summary_risk_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_risk_count.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property risk_label() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_risk_count.risk_labelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'risk_label' in table 'Summary_risk_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_risk_count.risk_labelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property risk_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_risk_count.risk_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'risk_count' in table 'Summary_risk_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_risk_count.risk_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_risk_count.parentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'parentName' in table 'Summary_risk_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_risk_count.parentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SummaryRow() As SummaryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("summary_risk_count")),SummaryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("summary_risk_count"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableSummary_risk_count.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tableSummary_risk_count.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrisk_labelNull() As Boolean
            Return Me.IsNull(Me.tableSummary_risk_count.risk_labelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrisk_labelNull()
            Me(Me.tableSummary_risk_count.risk_labelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrisk_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_risk_count.risk_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrisk_countNull()
            Me(Me.tableSummary_risk_count.risk_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparentNameNull() As Boolean
            Return Me.IsNull(Me.tableSummary_risk_count.parentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparentNameNull()
            Me(Me.tableSummary_risk_count.parentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Summary_DxType_countRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary_DxType_count As Summary_DxType_countDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary_DxType_count = CType(Me.Table,Summary_DxType_countDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DxABR_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_DxType_count.DxABR_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DxABR_count' in table 'Summary_DxType_count' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_DxType_count.DxABR_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OAE_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_DxType_count.OAE_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OAE_count' in table 'Summary_DxType_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_DxType_count.OAE_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tym_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_DxType_count.Tym_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tym_count' in table 'Summary_DxType_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_DxType_count.Tym_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Behav_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_DxType_count.Behav_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Behav_count' in table 'Summary_DxType_count' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_DxType_count.Behav_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_DxType_count.parentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'parentName' in table 'Summary_DxType_count' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_DxType_count.parentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SummaryRow() As SummaryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("summary_DxType_count")),SummaryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("summary_DxType_count"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDxABR_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_DxType_count.DxABR_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDxABR_countNull()
            Me(Me.tableSummary_DxType_count.DxABR_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOAE_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_DxType_count.OAE_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOAE_countNull()
            Me(Me.tableSummary_DxType_count.OAE_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTym_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_DxType_count.Tym_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTym_countNull()
            Me(Me.tableSummary_DxType_count.Tym_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBehav_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_DxType_count.Behav_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBehav_countNull()
            Me(Me.tableSummary_DxType_count.Behav_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparentNameNull() As Boolean
            Return Me.IsNull(Me.tableSummary_DxType_count.parentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparentNameNull()
            Me(Me.tableSummary_DxType_count.parentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Summary_disType_countRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary_disType_count As Summary_disType_countDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary_disType_count = CType(Me.Table,Summary_disType_countDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property disType_label() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_disType_count.disType_labelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'disType_label' in table 'Summary_disType_count' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_disType_count.disType_labelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property disType_R_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_disType_count.disType_R_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'disType_R_count' in table 'Summary_disType_count' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_disType_count.disType_R_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property disType_L_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_disType_count.disType_L_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'disType_L_count' in table 'Summary_disType_count' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_disType_count.disType_L_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property disType_S_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_disType_count.disType_S_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'disType_S_count' in table 'Summary_disType_count' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_disType_count.disType_S_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_disType_count.parentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'parentName' in table 'Summary_disType_count' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_disType_count.parentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SummaryRow() As SummaryRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("summary_disType_count")),SummaryRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("summary_disType_count"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisType_labelNull() As Boolean
            Return Me.IsNull(Me.tableSummary_disType_count.disType_labelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisType_labelNull()
            Me(Me.tableSummary_disType_count.disType_labelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisType_R_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_disType_count.disType_R_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisType_R_countNull()
            Me(Me.tableSummary_disType_count.disType_R_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisType_L_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_disType_count.disType_L_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisType_L_countNull()
            Me(Me.tableSummary_disType_count.disType_L_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdisType_S_countNull() As Boolean
            Return Me.IsNull(Me.tableSummary_disType_count.disType_S_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdisType_S_countNull()
            Me(Me.tableSummary_disType_count.disType_S_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsparentNameNull() As Boolean
            Return Me.IsNull(Me.tableSummary_disType_count.parentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetparentNameNull()
            Me(Me.tableSummary_disType_count.parentNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class Summary_degreeType_countRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary_degreeType_count As Summary_degreeType_countDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary_degreeType_count = CType(Me.Table,Summary_degreeType_countDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property degreeType_label() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary_degreeType_count.degreeType_labelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degreeType_label' in table 'Summary_degreeType_count' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_degreeType_count.degreeType_labelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property degreeType_R_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_degreeType_count.degreeType_R_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degreeType_R_count' in table 'Summary_degreeType_count'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_degreeType_count.degreeType_R_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property degreeType_L_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_degreeType_count.degreeType_L_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degreeType_L_count' in table 'Summary_degreeType_count'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_degreeType_count.degreeType_L_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property degreeType_S_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSummary_degreeType_count.degreeType_S_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degreeType_S_count' in table 'Summary_degreeType_count'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary_degreeType_count.degreeType_S_countColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
