Option Strict Off
Option Explicit On

Partial Public Class dsCDC
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Hearing_Loss_CountsRow
        Inherits Global.System.Data.DataRow
        
        Private tableHearing_Loss_Counts As Hearing_Loss_CountsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetlateralityNull()
            Me(Me.tableHearing_Loss_Counts.lateralityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IstypeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Loss_Counts.typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SettypeNull()
            Me(Me.tableHearing_Loss_Counts.typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdegreeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Loss_Counts.degreeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdegreeNull()
            Me(Me.tableHearing_Loss_Counts.degreeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsnNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Loss_Counts.nColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetnNull()
            Me(Me.tableHearing_Loss_Counts.nColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class procCDCDataForExportRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocCDCDataForExport As procCDCDataForExportDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocCDCDataForExport = CType(Me.Table,procCDCDataForExportDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property N() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocCDCDataForExport.NColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'N' in table 'procCDCDataForExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocCDCDataForExport.NColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property report_item() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocCDCDataForExport.report_itemColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'report_item' in table 'procCDCDataForExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocCDCDataForExport.report_itemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property report_section() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocCDCDataForExport.report_sectionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'report_section' in table 'procCDCDataForExport' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocCDCDataForExport.report_sectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNNull() As Boolean
            Return Me.IsNull(Me.tableprocCDCDataForExport.NColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNNull()
            Me(Me.tableprocCDCDataForExport.NColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isreport_itemNull() As Boolean
            Return Me.IsNull(Me.tableprocCDCDataForExport.report_itemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setreport_itemNull()
            Me(Me.tableprocCDCDataForExport.report_itemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isreport_sectionNull() As Boolean
            Return Me.IsNull(Me.tableprocCDCDataForExport.report_sectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setreport_sectionNull()
            Me(Me.tableprocCDCDataForExport.report_sectionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class LtFUListRow
        Inherits Global.System.Data.DataRow
        
        Private tableLtFUList As LtFUListDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLtFUList = CType(Me.Table,LtFUListDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableLtFUList.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableLtFUList.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableLtFUList.FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FullName' in table 'LtFUList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLtFUList.FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property clue() As String
            Get
                Try 
                    Return CType(Me(Me.tableLtFUList.clueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'clue' in table 'LtFUList' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableLtFUList.clueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFullNameNull() As Boolean
            Return Me.IsNull(Me.tableLtFUList.FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFullNameNull()
            Me(Me.tableLtFUList.FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsclueNull() As Boolean
            Return Me.IsNull(Me.tableLtFUList.clueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetclueNull()
            Me(Me.tableLtFUList.clueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class Hearing_Loss_TypeRow
        Inherits Global.System.Data.DataRow
        
        Private tableHearing_Loss_Type As Hearing_Loss_TypeDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearing_Loss_Type = CType(Me.Table,Hearing_Loss_TypeDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Laterality() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.LateralityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Laterality' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.LateralityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.EarColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Ear' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.EarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensSli() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensSliColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensSli' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensSliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensMild() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensMildColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensMild' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensMildColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensMod() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensModColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensMod' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensModColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensModSv() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensModSvColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensModSv' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensModSvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensSev() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensSevColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensSev' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensSevColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensProf() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensProfColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensProf' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensProfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SensUnknown() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.SensUnknownColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SensUnknown' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.SensUnknownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondSli() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondSliColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondSli' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondSliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondMild() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondMildColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondMild' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondMildColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondMod() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondModColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondMod' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondModColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondMovSv() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondMovSvColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondMovSv' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondMovSvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondSev() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondSevColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondSev' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondSevColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondProf() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondProfColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondProf' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondProfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CondUnknown() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.CondUnknownColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CondUnknown' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.CondUnknownColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedSli() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedSliColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedSli' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedSliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedMild() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedMildColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedMild' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedMildColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedMod() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedModColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedMod' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedModColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedModSv() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedModSvColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedModSv' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedModSvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedSev() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedSevColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedSev' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedSevColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedProf() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedProfColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedProf' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedProfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MixedUnknown() As Long
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Loss_Type.MixedUnknownColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MixedUnknown' in table 'Hearing_Loss_Type' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Type.MixedUnknownColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
