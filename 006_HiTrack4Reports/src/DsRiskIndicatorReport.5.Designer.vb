Partial Public Class DsRiskIndicatorReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlast_nameNull()
            Me(Me.tableBabyInfo.last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfirst_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfirst_nameNull()
            Me(Me.tableBabyInfo.first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_dateNull()
            Me(Me.tableBabyInfo.birth_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismedical_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.medical_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmedical_idNull()
            Me(Me.tableBabyInfo.medical_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgenderNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.genderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgenderNull()
            Me(Me.tableBabyInfo.genderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBabyDxTestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.BabyDxTestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBabyDxTestTypeNull()
            Me(Me.tableBabyInfo.BabyDxTestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_tracking_statusNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_tracking_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_tracking_statusNull()
            Me(Me.tableBabyInfo.baby_tracking_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadResultInNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.HeadResultInColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadResultInNull()
            Me(Me.tableBabyInfo.HeadResultInColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeadResultOutNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.HeadResultOutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeadResultOutNull()
            Me(Me.tableBabyInfo.HeadResultOutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetRiskIndicator_listRows() As RiskIndicator_listRow()
            If (Me.Table.ChildRelations("baby_riskIndicator") Is Nothing) Then
                Return New RiskIndicator_listRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("baby_riskIndicator")),RiskIndicator_listRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class RiskIndicator_listRow
        Inherits Global.System.Data.DataRow
        
        Private tableRiskIndicator_list As RiskIndicator_listDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRiskIndicator_list = CType(Me.Table,RiskIndicator_listDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property fx() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.fxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'fx' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.fxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bw() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.bwColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bw' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.bwColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _me() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.meColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'me' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.meColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property od() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.odColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'od' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.odColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hl() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.hlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hl' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.hlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hy() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.hyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hy' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.hyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ci() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.ciColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ci' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.ciColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property cf() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.cfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'cf' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.cfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mv() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.mvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mv' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.mvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ap() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.apColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ap' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.apColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nd() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.ndColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nd' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.ndColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ILLNICU() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.ILLNICUColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ILLNICU' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.ILLNICUColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAREGC() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.CAREGCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAREGC' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.CAREGCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEADT() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.HEADTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADT' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.HEADTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OMEFF() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.OMEFFColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OMEFF' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.OMEFFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SYNPHL() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.SYNPHLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SYNPHL' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.SYNPHLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEONATI() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.NEONATIColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEONATI' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.NEONATIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NN() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.NNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NN' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.NNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHEM() As String
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.CHEMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHEM' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.CHEMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property otherrisks() As Short
            Get
                Try 
                    Return CType(Me(Me.tableRiskIndicator_list.otherrisksColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'otherrisks' in table 'RiskIndicator_list' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRiskIndicator_list.otherrisksColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("baby_riskIndicator")),BabyInfoRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("baby_riskIndicator"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableRiskIndicator_list.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfxNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.fxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfxNull()
            Me(Me.tableRiskIndicator_list.fxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbwNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.bwColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbwNull()
            Me(Me.tableRiskIndicator_list.bwColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_meNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.meColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_meNull()
            Me(Me.tableRiskIndicator_list.meColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsodNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.odColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetodNull()
            Me(Me.tableRiskIndicator_list.odColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshlNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.hlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethlNull()
            Me(Me.tableRiskIndicator_list.hlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshyNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.hyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethyNull()
            Me(Me.tableRiskIndicator_list.hyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsciNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.ciColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetciNull()
            Me(Me.tableRiskIndicator_list.ciColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscfNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.cfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcfNull()
            Me(Me.tableRiskIndicator_list.cfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmvNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.mvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmvNull()
            Me(Me.tableRiskIndicator_list.mvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsapNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.apColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetapNull()
            Me(Me.tableRiskIndicator_list.apColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsndNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.ndColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetndNull()
            Me(Me.tableRiskIndicator_list.ndColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsILLNICUNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.ILLNICUColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetILLNICUNull()
            Me(Me.tableRiskIndicator_list.ILLNICUColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAREGCNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.CAREGCColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAREGCNull()
            Me(Me.tableRiskIndicator_list.CAREGCColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEADTNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.HEADTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEADTNull()
            Me(Me.tableRiskIndicator_list.HEADTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOMEFFNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.OMEFFColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOMEFFNull()
            Me(Me.tableRiskIndicator_list.OMEFFColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSYNPHLNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.SYNPHLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSYNPHLNull()
            Me(Me.tableRiskIndicator_list.SYNPHLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEONATINull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.NEONATIColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEONATINull()
            Me(Me.tableRiskIndicator_list.NEONATIColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNNNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.NNColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNNNull()
            Me(Me.tableRiskIndicator_list.NNColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHEMNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.CHEMColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHEMNull()
            Me(Me.tableRiskIndicator_list.CHEMColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsotherrisksNull() As Boolean
            Return Me.IsNull(Me.tableRiskIndicator_list.otherrisksColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetotherrisksNull()
            Me(Me.tableRiskIndicator_list.otherrisksColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class SummaryRow
        Inherits Global.System.Data.DataRow
        
        Private tableSummary As SummaryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSummary = CType(Me.Table,SummaryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Summary_Id() As Integer
            Get
                Return CType(Me(Me.tableSummary.Summary_IdColumn),Integer)
            End Get
            Set
                Me(Me.tableSummary.Summary_IdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name() As String
            Get
                Try 
                    Return CType(Me(Me.tableSummary.nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name' in table 'Summary' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSummary.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tableSummary.nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnameNull()
            Me(Me.tableSummary.nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSummary_gender_countRows() As Summary_gender_countRow()
            If (Me.Table.ChildRelations("summary_gender_count") Is Nothing) Then
                Return New Summary_gender_countRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("summary_gender_count")),Summary_gender_countRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetSummary_risk_countRows() As Summary_risk_countRow()
            If (Me.Table.ChildRelations("summary_risk_count") Is Nothing) Then
                Return New Summary_risk_countRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("summary_risk_count")),Summary_risk_countRow())
            End If
        End Function
    End Class
    
End Class
