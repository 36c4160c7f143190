Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet

    Partial Public Class procMCRsListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property used_method_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnused_method_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property date_obsoletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_obsoleted
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property preset_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreset_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As procMCRsListForBabyRow
            Get
                Return CType(Me.Rows(index),procMCRsListForBabyRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddprocMCRsListForBabyRow(ByVal row As procMCRsListForBabyRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddprocMCRsListForBabyRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal for_stage_code As System.Guid, ByVal is_computed As String, ByVal parentprocTestListForBabyRowByprocTestListForBabyprocMCRsListForBaby As procTestListForBabyRow, ByVal for_ear As String, ByVal date_determined_on As Date, ByVal parentResult_Computation_MethodRowByResult_Computation_MethodprocMCRsListForBaby As Result_Computation_MethodRow, ByVal date_obsoleted As Date, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal preset_id As System.Guid) As procMCRsListForBabyRow
            Dim rowprocMCRsListForBabyRow As procMCRsListForBabyRow
            rowprocMCRsListForBabyRow = CType(Me.NewRow,procMCRsListForBabyRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, for_stage_code, is_computed, parentprocTestListForBabyRowByprocTestListForBabyprocMCRsListForBaby(11), for_ear, date_determined_on, parentResult_Computation_MethodRowByResult_Computation_MethodprocMCRsListForBaby(0), date_obsoleted, change_datetime, change_user_id, preset_id}
            rowprocMCRsListForBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocMCRsListForBabyRow)
            Return rowprocMCRsListForBabyRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByid(ByVal id As System.Guid) As procMCRsListForBabyRow
            Return CType(Me.Rows.Find(New Object() {id}),procMCRsListForBabyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procMCRsListForBabyDataTable
            cln = CType(MyBase.Clone,procMCRsListForBabyDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return CType(New procMCRsListForBabyDataTable,Global.System.Data.DataTable)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnfor_stage_code = MyBase.Columns("for_stage_code")
            Me.columnis_computed = MyBase.Columns("is_computed")
            Me.columntest_id = MyBase.Columns("test_id")
            Me.columnfor_ear = MyBase.Columns("for_ear")
            Me.columndate_determined_on = MyBase.Columns("date_determined_on")
            Me.columnused_method_id = MyBase.Columns("used_method_id")
            Me.columndate_obsoleted = MyBase.Columns("date_obsoleted")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnpreset_id = MyBase.Columns("preset_id")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnfor_stage_code = New Global.System.Data.DataColumn("for_stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfor_stage_code)
            Me.columnis_computed = New Global.System.Data.DataColumn("is_computed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_computed)
            Me.columntest_id = New Global.System.Data.DataColumn("test_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_id)
            Me.columnfor_ear = New Global.System.Data.DataColumn("for_ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfor_ear)
            Me.columndate_determined_on = New Global.System.Data.DataColumn("date_determined_on", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_determined_on)
            Me.columnused_method_id = New Global.System.Data.DataColumn("used_method_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnused_method_id)
            Me.columndate_obsoleted = New Global.System.Data.DataColumn("date_obsoleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_obsoleted)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnpreset_id = New Global.System.Data.DataColumn("preset_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreset_id)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnbaby_id.AllowDBNull = false
            Me.columnfor_stage_code.AllowDBNull = false
            Me.columnis_computed.AllowDBNull = false
            Me.columntest_id.AllowDBNull = false
            Me.columnused_method_id.AllowDBNull = false
            Me.columnpreset_id.AllowDBNull = false
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewprocMCRsListForBabyRow() As procMCRsListForBabyRow
            Return CType(Me.NewRow,procMCRsListForBabyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procMCRsListForBabyRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procMCRsListForBabyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procMCRsListForBabyRowChanged(Me, New procMCRsListForBabyRowChangeEvent(CType(e.Row,procMCRsListForBabyRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procMCRsListForBabyRowChanging(Me, New procMCRsListForBabyRowChangeEvent(CType(e.Row,procMCRsListForBabyRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procMCRsListForBabyRowDeleted(Me, New procMCRsListForBabyRowChangeEvent(CType(e.Row,procMCRsListForBabyRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procMCRsListForBabyRowDeleting(Me, New procMCRsListForBabyRowChangeEvent(CType(e.Row,procMCRsListForBabyRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveprocMCRsListForBabyRow(ByVal row As procMCRsListForBabyRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType
            type = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence
            sequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsMCRs
            ds = New DsMCRs
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny
            any1 = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny
            any2 = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1 = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2 = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "procMCRsListForBabyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Result_Computation_MethodDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columndescription As Global.System.Data.DataColumn
        
        Private columnears_to_consider As Global.System.Data.DataColumn
        
        Private columnage_of_tests_to_consider As Global.System.Data.DataColumn
        
        Private columntest_age_function As Global.System.Data.DataColumn
        
        Private columnmax_nicu_level_function As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnlist_order As Global.System.Data.DataColumn
        
        Private columnstate_code As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Result_Computation_Method"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ears_to_considerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnears_to_consider
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property age_of_tests_to_considerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnage_of_tests_to_consider
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_age_functionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_age_function
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property max_nicu_level_functionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_nicu_level_function
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property list_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlist_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property state_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Result_Computation_MethodRow
            Get
                Return CType(Me.Rows(index),Result_Computation_MethodRow)
            End Get
        End Property
        
        Public Event Result_Computation_MethodRowChanging As Result_Computation_MethodRowChangeEventHandler
        
        Public Event Result_Computation_MethodRowChanged As Result_Computation_MethodRowChangeEventHandler
        
        Public Event Result_Computation_MethodRowDeleting As Result_Computation_MethodRowChangeEventHandler
        
        Public Event Result_Computation_MethodRowDeleted As Result_Computation_MethodRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddResult_Computation_MethodRow(ByVal row As Result_Computation_MethodRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddResult_Computation_MethodRow(ByVal id As System.Guid, ByVal description As String, ByVal ears_to_consider As String, ByVal age_of_tests_to_consider As Byte, ByVal test_age_function As String, ByVal max_nicu_level_function As String, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal list_order As Byte, ByVal parentEHDI_StageRowByEHDI_StageResult_Computation_Method As EHDI_StageRow) As Result_Computation_MethodRow
            Dim rowResult_Computation_MethodRow As Result_Computation_MethodRow
            rowResult_Computation_MethodRow = CType(Me.NewRow,Result_Computation_MethodRow)
            Dim columnValuesArray() As Object = New Object() {id, description, ears_to_consider, age_of_tests_to_consider, test_age_function, max_nicu_level_function, change_datetime, change_user_id, list_order, parentEHDI_StageRowByEHDI_StageResult_Computation_Method(0)}
            rowResult_Computation_MethodRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowResult_Computation_MethodRow)
            Return rowResult_Computation_MethodRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As Result_Computation_MethodRow
            Return CType(Me.Rows.Find(New Object() {id}),Result_Computation_MethodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Result_Computation_MethodDataTable
            cln = CType(MyBase.Clone,Result_Computation_MethodDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return CType(New Result_Computation_MethodDataTable,Global.System.Data.DataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columndescription = MyBase.Columns("description")
            Me.columnears_to_consider = MyBase.Columns("ears_to_consider")
            Me.columnage_of_tests_to_consider = MyBase.Columns("age_of_tests_to_consider")
            Me.columntest_age_function = MyBase.Columns("test_age_function")
            Me.columnmax_nicu_level_function = MyBase.Columns("max_nicu_level_function")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnlist_order = MyBase.Columns("list_order")
            Me.columnstate_code = MyBase.Columns("state_code")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.columnears_to_consider = New Global.System.Data.DataColumn("ears_to_consider", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnears_to_consider)
            Me.columnage_of_tests_to_consider = New Global.System.Data.DataColumn("age_of_tests_to_consider", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnage_of_tests_to_consider)
            Me.columntest_age_function = New Global.System.Data.DataColumn("test_age_function", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_age_function)
            Me.columnmax_nicu_level_function = New Global.System.Data.DataColumn("max_nicu_level_function", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmax_nicu_level_function)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnlist_order = New Global.System.Data.DataColumn("list_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlist_order)
            Me.columnstate_code = New Global.System.Data.DataColumn("state_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate_code)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Result_Computation_Method_Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnstate_code.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewResult_Computation_MethodRow() As Result_Computation_MethodRow
            Return CType(Me.NewRow,Result_Computation_MethodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Result_Computation_MethodRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Result_Computation_MethodRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Result_Computation_MethodRowChanged(Me, New Result_Computation_MethodRowChangeEvent(CType(e.Row,Result_Computation_MethodRow), e.Action))
        End Sub
        
    End Class
    
End Class
End Namespace
