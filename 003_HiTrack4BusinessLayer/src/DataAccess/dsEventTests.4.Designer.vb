Option Strict Off
Option Explicit On


Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet
    
    Partial Public Class FacilityDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New System.Data.DataColumn("id", GetType(System.Guid), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnparty_name = New System.Data.DataColumn("party_name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparty_name)
            Me.Constraints.Add(New System.Data.UniqueConstraint("FacilityPK", New System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewFacilityRow() As FacilityRow
            Return CType(Me.NewRow,FacilityRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New FacilityRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(FacilityRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent FacilityRowChanged(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent FacilityRowChanging(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent FacilityRowDeleted(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent FacilityRowDeleting(Me, New FacilityRowChangeEvent(CType(e.Row,FacilityRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveFacilityRow(ByVal row As FacilityRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsEventTests = New dsEventTests()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "FacilityDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EventTestsDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnid As System.Data.DataColumn
        
        Private columnbaby_id As System.Data.DataColumn
        
        Private columnfacility_id As System.Data.DataColumn
        
        Private columnmedical_person_id As System.Data.DataColumn
        
        Private columnstatus As System.Data.DataColumn
        
        Private columnstage As System.Data.DataColumn
        
        Private columnevent_type As System.Data.DataColumn
        
        Private columnevent_date As System.Data.DataColumn
        
        Private columnchange_datetime As System.Data.DataColumn
        
        Private columnchange_user_id As System.Data.DataColumn
        
        Private columnID1 As System.Data.DataColumn
        
        Private columnevent_id As System.Data.DataColumn
        
        Private columntest_type As System.Data.DataColumn
        
        Private columnscreener_id As System.Data.DataColumn
        
        Private columnear As System.Data.DataColumn
        
        Private columnresult As System.Data.DataColumn
        
        Private columntest_invalid As System.Data.DataColumn
        
        Private columnreason_for_invalid As System.Data.DataColumn
        
        Private columnclick_vs_tone As System.Data.DataColumn
        
        Private columnwave_v As System.Data.DataColumn
        
        Private columnconduction As System.Data.DataColumn
        
        Private columntymp_probe_frequency As System.Data.DataColumn
        
        Private columnclick_db_level As System.Data.DataColumn
        
        Private columnclick_db_level_qualifier As System.Data.DataColumn
        
        Private columnequip_test_id As System.Data.DataColumn
        
        Private columnmerge_source_id As System.Data.DataColumn
        
        Private columntest_date As System.Data.DataColumn
        
        Private columnchange_datetime1 As System.Data.DataColumn
        
        Private columnchange_user_id1 As System.Data.DataColumn
        
        Private columnEventID As System.Data.DataColumn
        
        Private columnTestID As System.Data.DataColumn
        
        Private columnevent_date1 As System.Data.DataColumn
        
        Private columnTestType As System.Data.DataColumn
        
        Private columnEarTested As System.Data.DataColumn
        
        Private columnTestResult As System.Data.DataColumn
        
        Private columnScreener As System.Data.DataColumn
        
        Private columnFacility As System.Data.DataColumn
        
        Private columnEventStatus As System.Data.DataColumn
        
        Private columnEventStage As System.Data.DataColumn
        
        Private columncode As System.Data.DataColumn
        
        Private columnExpr1 As System.Data.DataColumn
        
        Private columnid2 As System.Data.DataColumn
        
        Private columnExpr2 As System.Data.DataColumn
        
        Private columnExpr3 As System.Data.DataColumn
        
        Private columnMyID As System.Data.DataColumn
        
        Private columnTestCount As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EventTests"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnfacility_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property medical_person_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnmedical_person_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stageColumn() As System.Data.DataColumn
            Get
                Return Me.columnstage
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As System.Data.DataColumn
            Get
                Return Me.columnevent_type
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_dateColumn() As System.Data.DataColumn
            Get
                Return Me.columnevent_date
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_user_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ID1Column() As System.Data.DataColumn
            Get
                Return Me.columnID1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnevent_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As System.Data.DataColumn
            Get
                Return Me.columntest_type
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property screener_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnscreener_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resultColumn() As System.Data.DataColumn
            Get
                Return Me.columnresult
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_invalidColumn() As System.Data.DataColumn
            Get
                Return Me.columntest_invalid
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reason_for_invalidColumn() As System.Data.DataColumn
            Get
                Return Me.columnreason_for_invalid
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property click_vs_toneColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_vs_tone
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property wave_vColumn() As System.Data.DataColumn
            Get
                Return Me.columnwave_v
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conductionColumn() As System.Data.DataColumn
            Get
                Return Me.columnconduction
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property click_db_levelColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_db_level
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property click_db_level_qualifierColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_db_level_qualifier
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property equip_test_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnequip_test_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property merge_source_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnmerge_source_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetime1Column() As System.Data.DataColumn
            Get
                Return Me.columnchange_datetime1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_user_id1Column() As System.Data.DataColumn
            Get
                Return Me.columnchange_user_id1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EventIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnEventID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TestIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTestID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_date1Column() As System.Data.DataColumn
            Get
                Return Me.columnevent_date1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TestTypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnTestType
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EarTestedColumn() As System.Data.DataColumn
            Get
                Return Me.columnEarTested
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TestResultColumn() As System.Data.DataColumn
            Get
                Return Me.columnTestResult
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScreenerColumn() As System.Data.DataColumn
            Get
                Return Me.columnScreener
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FacilityColumn() As System.Data.DataColumn
            Get
                Return Me.columnFacility
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EventStatusColumn() As System.Data.DataColumn
            Get
                Return Me.columnEventStatus
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EventStageColumn() As System.Data.DataColumn
            Get
                Return Me.columnEventStage
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property codeColumn() As System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Expr1Column() As System.Data.DataColumn
            Get
                Return Me.columnExpr1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id2Column() As System.Data.DataColumn
            Get
                Return Me.columnid2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Expr2Column() As System.Data.DataColumn
            Get
                Return Me.columnExpr2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Expr3Column() As System.Data.DataColumn
            Get
                Return Me.columnExpr3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MyIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnMyID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TestCountColumn() As System.Data.DataColumn
            Get
                Return Me.columnTestCount
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Default Public ReadOnly Property Item(ByVal index As Integer) As EventTestsRow
            Get
                Return CType(Me.Rows(index),EventTestsRow)
            End Get
        End Property
        
        Public Event EventTestsRowChanging As EventTestsRowChangeEventHandler
        
        Public Event EventTestsRowChanged As EventTestsRowChangeEventHandler
        
        Public Event EventTestsRowDeleting As EventTestsRowChangeEventHandler
        
        Public Event EventTestsRowDeleted As EventTestsRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEventTestsRow(ByVal row As EventTestsRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEventTestsRow( _
                    ByVal id As System.Guid,  _
                    ByVal baby_id As System.Guid,  _
                    ByVal facility_id As System.Guid,  _
                    ByVal medical_person_id As System.Guid,  _
                    ByVal status As System.Guid,  _
                    ByVal stage As System.Guid,  _
                    ByVal event_type As System.Guid,  _
                    ByVal event_date As Date,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal ID1 As System.Guid,  _
                    ByVal event_id As System.Guid,  _
                    ByVal test_type As System.Guid,  _
                    ByVal screener_id As System.Guid,  _
                    ByVal ear As String,  _
                    ByVal result As System.Guid,  _
                    ByVal test_invalid As String,  _
                    ByVal reason_for_invalid As String,  _
                    ByVal click_vs_tone As String,  _
                    ByVal wave_v As Integer,  _
                    ByVal conduction As System.Guid,  _
                    ByVal tymp_probe_frequency As Integer,  _
                    ByVal click_db_level As Integer,  _
                    ByVal click_db_level_qualifier As System.Guid,  _
                    ByVal equip_test_id As String,  _
                    ByVal merge_source_id As Integer,  _
                    ByVal test_date As Date,  _
                    ByVal change_datetime1 As Date,  _
                    ByVal change_user_id1 As String,  _
                    ByVal EventID As System.Guid,  _
                    ByVal TestID As System.Guid,  _
                    ByVal event_date1 As Date,  _
                    ByVal TestType As String,  _
                    ByVal EarTested As String,  _
                    ByVal TestResult As String,  _
                    ByVal Screener As String,  _
                    ByVal Facility As String,  _
                    ByVal EventStatus As String,  _
                    ByVal EventStage As String,  _
                    ByVal code As System.Guid,  _
                    ByVal Expr1 As System.Guid,  _
                    ByVal id2 As System.Guid,  _
                    ByVal Expr2 As String,  _
                    ByVal Expr3 As String,  _
                    ByVal MyID As String,  _
                    ByVal TestCount As Integer) As EventTestsRow
            Dim rowEventTestsRow As EventTestsRow = CType(Me.NewRow,EventTestsRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, facility_id, medical_person_id, status, stage, event_type, event_date, change_datetime, change_user_id, ID1, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, wave_v, conduction, tymp_probe_frequency, click_db_level, click_db_level_qualifier, equip_test_id, merge_source_id, test_date, change_datetime1, change_user_id1, EventID, TestID, event_date1, TestType, EarTested, TestResult, Screener, Facility, EventStatus, EventStage, code, Expr1, id2, Expr2, Expr3, MyID, TestCount}
            rowEventTestsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEventTestsRow)
            Return rowEventTestsRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByMyID(ByVal MyID As String) As EventTestsRow
            Return CType(Me.Rows.Find(New Object() {MyID}),EventTestsRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As EventTestsDataTable = CType(MyBase.Clone,EventTestsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New EventTestsDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnmedical_person_id = MyBase.Columns("medical_person_id")
            Me.columnstatus = MyBase.Columns("status")
            Me.columnstage = MyBase.Columns("stage")
            Me.columnevent_type = MyBase.Columns("event_type")
            Me.columnevent_date = MyBase.Columns("event_date")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnID1 = MyBase.Columns("ID1")
            Me.columnevent_id = MyBase.Columns("event_id")
            Me.columntest_type = MyBase.Columns("test_type")
            Me.columnscreener_id = MyBase.Columns("screener_id")
            Me.columnear = MyBase.Columns("ear")
            Me.columnresult = MyBase.Columns("result")
            Me.columntest_invalid = MyBase.Columns("test_invalid")
            Me.columnreason_for_invalid = MyBase.Columns("reason_for_invalid")
            Me.columnclick_vs_tone = MyBase.Columns("click_vs_tone")
            Me.columnwave_v = MyBase.Columns("wave_v")
            Me.columnconduction = MyBase.Columns("conduction")
            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")
            Me.columnclick_db_level = MyBase.Columns("click_db_level")
            Me.columnclick_db_level_qualifier = MyBase.Columns("click_db_level_qualifier")
            Me.columnequip_test_id = MyBase.Columns("equip_test_id")
            Me.columnmerge_source_id = MyBase.Columns("merge_source_id")
            Me.columntest_date = MyBase.Columns("test_date")
            Me.columnchange_datetime1 = MyBase.Columns("change_datetime1")
            Me.columnchange_user_id1 = MyBase.Columns("change_user_id1")
            Me.columnEventID = MyBase.Columns("EventID")
            Me.columnTestID = MyBase.Columns("TestID")
            Me.columnevent_date1 = MyBase.Columns("event_date1")
            Me.columnTestType = MyBase.Columns("TestType")
            Me.columnEarTested = MyBase.Columns("EarTested")
            Me.columnTestResult = MyBase.Columns("TestResult")
            Me.columnScreener = MyBase.Columns("Screener")
            Me.columnFacility = MyBase.Columns("Facility")
            Me.columnEventStatus = MyBase.Columns("EventStatus")
            Me.columnEventStage = MyBase.Columns("EventStage")
            Me.columncode = MyBase.Columns("code")
            Me.columnExpr1 = MyBase.Columns("Expr1")
            Me.columnid2 = MyBase.Columns("id2")
            Me.columnExpr2 = MyBase.Columns("Expr2")
            Me.columnExpr3 = MyBase.Columns("Expr3")
            Me.columnMyID = MyBase.Columns("MyID")
            Me.columnTestCount = MyBase.Columns("TestCount")
        End Sub
        
    End Class
    
End Class
End Namespace
