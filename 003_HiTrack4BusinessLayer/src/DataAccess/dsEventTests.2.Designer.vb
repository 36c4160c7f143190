Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet
    
    Partial Public Class procEventListAllForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procEventListAllForBaby"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property medical_person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmedical_person_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_status_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_status_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_stage_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nursery_level_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_level_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_date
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
        Public ReadOnly Property predischargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpredischarge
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As procEventListAllForBabyRow
            Get
                Return CType(Me.Rows(index),procEventListAllForBabyRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocEventListAllForBabyRow(ByVal row As procEventListAllForBabyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocEventListAllForBabyRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal parentFacilityRowByFacilityprocEventListAllForBaby As FacilityRow, ByVal parentvwPersonFullRowByvwPersonFullprocEventListAllForBaby As vwPersonFullRow, ByVal parentEventStatusRowByEventStatusprocEventListAllForBaby As EventStatusRow, ByVal parentEventStageRowByEventStageprocEventListAllForBaby As EventStageRow, ByVal nursery_level_code As System.Guid, ByVal event_date As Date, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal predischarge As String) As procEventListAllForBabyRow
            Dim rowprocEventListAllForBabyRow As procEventListAllForBabyRow = CType(Me.NewRow,procEventListAllForBabyRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, parentFacilityRowByFacilityprocEventListAllForBaby(0), parentvwPersonFullRowByvwPersonFullprocEventListAllForBaby(0), parentEventStatusRowByEventStatusprocEventListAllForBaby(0), parentEventStageRowByEventStageprocEventListAllForBaby(0), nursery_level_code, event_date, change_datetime, change_user_id, predischarge}
            rowprocEventListAllForBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocEventListAllForBabyRow)
            Return rowprocEventListAllForBabyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As procEventListAllForBabyRow
            Return CType(Me.Rows.Find(New Object() {id}),procEventListAllForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procEventListAllForBabyDataTable = CType(MyBase.Clone,procEventListAllForBabyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procEventListAllForBabyDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnmedical_person_id = MyBase.Columns("medical_person_id")
            Me.columnevent_status_code = MyBase.Columns("event_status_code")
            Me.columnbaby_stage_code = MyBase.Columns("baby_stage_code")
            Me.columnnursery_level_code = MyBase.Columns("nursery_level_code")
            Me.columnevent_date = MyBase.Columns("event_date")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnpredischarge = MyBase.Columns("predischarge")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_id)
            Me.columnmedical_person_id = New Global.System.Data.DataColumn("medical_person_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmedical_person_id)
            Me.columnevent_status_code = New Global.System.Data.DataColumn("event_status_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_status_code)
            Me.columnbaby_stage_code = New Global.System.Data.DataColumn("baby_stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_stage_code)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columnevent_date = New Global.System.Data.DataColumn("event_date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_date)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnpredischarge = New Global.System.Data.DataColumn("predischarge", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpredischarge)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnbaby_id.AllowDBNull = false
            Me.columnfacility_id.AllowDBNull = false
            Me.columnbaby_stage_code.AllowDBNull = false
            Me.columnpredischarge.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocEventListAllForBabyRow() As procEventListAllForBabyRow
            Return CType(Me.NewRow,procEventListAllForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procEventListAllForBabyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procEventListAllForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procEventListAllForBabyRowChanged(Me, New procEventListAllForBabyRowChangeEvent(CType(e.Row,procEventListAllForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procEventListAllForBabyRowChanging(Me, New procEventListAllForBabyRowChangeEvent(CType(e.Row,procEventListAllForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procEventListAllForBabyRowDeleted(Me, New procEventListAllForBabyRowChangeEvent(CType(e.Row,procEventListAllForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procEventListAllForBabyRowDeleting(Me, New procEventListAllForBabyRowChangeEvent(CType(e.Row,procEventListAllForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocEventListAllForBabyRow(ByVal row As procEventListAllForBabyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsEventTests = New dsEventTests
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "procEventListAllForBabyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class procTestListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnevent_id As Global.System.Data.DataColumn
        
        Private columntest_type As Global.System.Data.DataColumn
        
        Private columnscreener_id As Global.System.Data.DataColumn
        
        Private columnear As Global.System.Data.DataColumn
        
        Private columnresult As Global.System.Data.DataColumn
        
        Private columntest_invalid As Global.System.Data.DataColumn
        
        Private columnreason_for_invalid As Global.System.Data.DataColumn
        
        Private columnclick_vs_tone As Global.System.Data.DataColumn
        
        Private columnconduction As Global.System.Data.DataColumn
        
        Private columntymp_probe_frequency As Global.System.Data.DataColumn
        
        Private columnequip_test_id As Global.System.Data.DataColumn
        
        Private columnmerge_source_id As Global.System.Data.DataColumn
        
        Private columntest_date As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procTestListForBaby"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property screener_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnscreener_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_invalidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_invalid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reason_for_invalidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreason_for_invalid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property click_vs_toneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclick_vs_tone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conductionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconduction
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property equip_test_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnequip_test_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property merge_source_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmerge_source_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As procTestListForBabyRow
            Get
                Return CType(Me.Rows(index),procTestListForBabyRow)
            End Get
        End Property
        
        Public Event procTestListForBabyRowChanging As procTestListForBabyRowChangeEventHandler
        
        Public Event procTestListForBabyRowChanged As procTestListForBabyRowChangeEventHandler
        
        Public Event procTestListForBabyRowDeleting As procTestListForBabyRowChangeEventHandler
        
        Public Event procTestListForBabyRowDeleted As procTestListForBabyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocTestListForBabyRow(ByVal row As procTestListForBabyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocTestListForBabyRow(ByVal ID As System.Guid, ByVal parentprocEventListAllForBabyRowByprocEventListAllForBabyprocTestListForBaby As procEventListAllForBabyRow, ByVal test_type As System.Guid, ByVal parentvwPersonFullRowByvwPersonFullprocTestListForBaby As vwPersonFullRow, ByVal ear As String, ByVal result As System.Guid, ByVal test_invalid As String, ByVal reason_for_invalid As String, ByVal click_vs_tone As String, ByVal conduction As System.Guid, ByVal tymp_probe_frequency As Integer, ByVal equip_test_id As String, ByVal merge_source_id As Integer, ByVal test_date As Date, ByVal change_datetime As Date, ByVal change_user_id As String) As procTestListForBabyRow
            Dim rowprocTestListForBabyRow As procTestListForBabyRow = CType(Me.NewRow,procTestListForBabyRow)
            Dim columnValuesArray() As Object = New Object() {ID, parentprocEventListAllForBabyRowByprocEventListAllForBabyprocTestListForBaby(0), test_type, parentvwPersonFullRowByvwPersonFullprocTestListForBaby(0), ear, result, test_invalid, reason_for_invalid, click_vs_tone, conduction, tymp_probe_frequency, equip_test_id, merge_source_id, test_date, change_datetime, change_user_id}
            rowprocTestListForBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocTestListForBabyRow)
            Return rowprocTestListForBabyRow
        End Function
        
    End Class
    
End Class
End Namespace
