Option Strict Off
Option Explicit On

Partial Public Class DSQuarterlyReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class quarterDataTable
        Inherits Global.System.Data.DataTable
        
        Public Event quarterRowChanging As quarterRowChangeEventHandler
        
        Public Event quarterRowDeleting As quarterRowChangeEventHandler
        
        Public Event quarterRowDeleted As quarterRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.quarterRowChangingEvent) Is Nothing) Then
                RaiseEvent quarterRowChanging(Me, New quarterRowChangeEvent(CType(e.Row,quarterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.quarterRowDeletedEvent) Is Nothing) Then
                RaiseEvent quarterRowDeleted(Me, New quarterRowChangeEvent(CType(e.Row,quarterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.quarterRowDeletingEvent) Is Nothing) Then
                RaiseEvent quarterRowDeleting(Me, New quarterRowChangeEvent(CType(e.Row,quarterRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovequarterRow(ByVal row As quarterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DSQuarterlyReport = New DSQuarterlyReport()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "quarterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class g_or_fRow
        Inherits Global.System.Data.DataRow
        
        Private tableg_or_f As g_or_fDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableg_or_f = CType(Me.Table,g_or_fDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name() As String
            Get
                Try 
                    Return CType(Me(Me.tableg_or_f.nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name' in table 'g_or_f' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableg_or_f.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Return CType(Me(Me.tableg_or_f.idColumn),String)
            End Get
            Set
                Me(Me.tableg_or_f.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tableg_or_f.nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnameNull()
            Me(Me.tableg_or_f.nameColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HearingStatusReferredRow
        Inherits Global.System.Data.DataRow
        
        Private tableHearingStatusReferred As HearingStatusReferredDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearingStatusReferred = CType(Me.Table,HearingStatusReferredDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusReferred.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'HearingStatusReferred' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusReferred.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusReferred.expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'expected_count' in table 'HearingStatusReferred' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusReferred.expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusReferred.actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'actual_count' in table 'HearingStatusReferred' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusReferred.actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusReferred.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableHearingStatusReferred.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isexpected_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusReferred.expected_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setexpected_countNull()
            Me(Me.tableHearingStatusReferred.expected_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isactual_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusReferred.actual_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setactual_countNull()
            Me(Me.tableHearingStatusReferred.actual_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HearingStatusNotReferredRow
        Inherits Global.System.Data.DataRow
        
        Private tableHearingStatusNotReferred As HearingStatusNotReferredDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearingStatusNotReferred = CType(Me.Table,HearingStatusNotReferredDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusNotReferred.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'HearingStatusNotReferred' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusNotReferred.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property normal_hearing_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusNotReferred.normal_hearing_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'normal_hearing_count' in table 'HearingStatusNotReferred' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusNotReferred.normal_hearing_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lost_to_followup_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusNotReferred.lost_to_followup_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lost_to_followup_count' in table 'HearingStatusNotReferred"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusNotReferred.lost_to_followup_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property in_process_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusNotReferred.in_process_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'in_process_count' in table 'HearingStatusNotReferred' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusNotReferred.in_process_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confirmed_loss_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableHearingStatusNotReferred.confirmed_loss_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed_loss_count' in table 'HearingStatusNotReferred' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearingStatusNotReferred.confirmed_loss_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusNotReferred.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableHearingStatusNotReferred.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnormal_hearing_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusNotReferred.normal_hearing_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnormal_hearing_countNull()
            Me(Me.tableHearingStatusNotReferred.normal_hearing_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islost_to_followup_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusNotReferred.lost_to_followup_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlost_to_followup_countNull()
            Me(Me.tableHearingStatusNotReferred.lost_to_followup_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isin_process_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusNotReferred.in_process_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setin_process_countNull()
            Me(Me.tableHearingStatusNotReferred.in_process_countColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconfirmed_loss_countNull() As Boolean
            Return Me.IsNull(Me.tableHearingStatusNotReferred.confirmed_loss_countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconfirmed_loss_countNull()
            Me(Me.tableHearingStatusNotReferred.confirmed_loss_countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class IPNoInfoRow
        Inherits Global.System.Data.DataRow
        
        Private tableIPNoInfo As IPNoInfoDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIPNoInfo = CType(Me.Table,IPNoInfoDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableIPNoInfo.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'IPNoInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIPNoInfo.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableIPNoInfo.countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count' in table 'IPNoInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIPNoInfo.countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableIPNoInfo.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableIPNoInfo.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscountNull() As Boolean
            Return Me.IsNull(Me.tableIPNoInfo.countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcountNull()
            Me(Me.tableIPNoInfo.countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class IPDeceasedRow
        Inherits Global.System.Data.DataRow
        
        Private tableIPDeceased As IPDeceasedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableIPDeceased = CType(Me.Table,IPDeceasedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableIPDeceased.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'IPDeceased' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIPDeceased.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableIPDeceased.countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'count' in table 'IPDeceased' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIPDeceased.countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableIPDeceased.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableIPDeceased.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscountNull() As Boolean
            Return Me.IsNull(Me.tableIPDeceased.countColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcountNull()
            Me(Me.tableIPDeceased.countColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class criteriaRow
        Inherits Global.System.Data.DataRow
        
        Private tablecriteria As criteriaDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecriteria = CType(Me.Table,criteriaDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criteriaName() As String
            Get
                Try 
                    Return CType(Me(Me.tablecriteria.criteriaNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criteriaName' in table 'criteria' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecriteria.criteriaNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriteriaNameNull() As Boolean
            Return Me.IsNull(Me.tablecriteria.criteriaNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriteriaNameNull()
            Me(Me.tablecriteria.criteriaNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class InpatientScreenedRow
        Inherits Global.System.Data.DataRow
        
        Private tableInpatientScreened As InpatientScreenedDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableInpatientScreened = CType(Me.Table,InpatientScreenedDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_or_f_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.g_or_f_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_or_f_id' in table 'InpatientScreened' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.g_or_f_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart1_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_expected_count' in table 'InpatientScreened' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart1_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart1_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart1_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart1_actual_count' in table 'InpatientScreened' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart1_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart2_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_expected_count' in table 'InpatientScreened' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart2_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart2_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart2_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart2_actual_count' in table 'InpatientScreened' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart2_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart3_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_expected_count' in table 'InpatientScreened' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart3_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart3_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart3_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart3_actual_count' in table 'InpatientScreened' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart3_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_expected_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart4_expected_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_expected_count' in table 'InpatientScreened' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart4_expected_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property quart4_actual_count() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableInpatientScreened.quart4_actual_countColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'quart4_actual_count' in table 'InpatientScreened' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableInpatientScreened.quart4_actual_countColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_or_f_idNull() As Boolean
            Return Me.IsNull(Me.tableInpatientScreened.g_or_f_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_or_f_idNull()
            Me(Me.tableInpatientScreened.g_or_f_idColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
