Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsMCRs
    Inherits BaseDataSet
    
    Partial Public Class TestResultsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event TestResultsRowChanged As TestResultsRowChangeEventHandler
        
        Public Event TestResultsRowDeleting As TestResultsRowChangeEventHandler
        
        Public Event TestResultsRowDeleted As TestResultsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTestResultsRow(ByVal row As TestResultsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTestResultsRow(ByVal code As System.Guid, ByVal description As String) As TestResultsRow
            Dim rowTestResultsRow As TestResultsRow = CType(Me.NewRow,TestResultsRow)
            Dim columnValuesArray() As Object = New Object() {code, description}
            rowTestResultsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTestResultsRow)
            Return rowTestResultsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBycode(ByVal code As System.Guid) As TestResultsRow
            Return CType(Me.Rows.Find(New Object() {code}),TestResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TestResultsDataTable = CType(MyBase.Clone,TestResultsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TestResultsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode = MyBase.Columns("code")
            Me.columndescription = MyBase.Columns("description")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("TestResults_Constraint1", New Global.System.Data.DataColumn() {Me.columncode}, true))
            Me.columncode.AllowDBNull = false
            Me.columncode.Unique = true
            Me.columndescription.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTestResultsRow() As TestResultsRow
            Return CType(Me.NewRow,TestResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TestResultsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TestResultsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent TestResultsRowChanged(Me, New TestResultsRowChangeEvent(CType(e.Row,TestResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent TestResultsRowChanging(Me, New TestResultsRowChangeEvent(CType(e.Row,TestResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent TestResultsRowDeleted(Me, New TestResultsRowChangeEvent(CType(e.Row,TestResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent TestResultsRowDeleting(Me, New TestResultsRowChangeEvent(CType(e.Row,TestResultsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTestResultsRow(ByVal row As TestResultsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsMCRs = New DsMCRs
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
            attribute2.FixedValue = "TestResultsDataTable"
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
    Partial Public Class procTestListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnevent_id As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnfacility_id As Global.System.Data.DataColumn
        
        Private columnfacility_name As Global.System.Data.DataColumn
        
        Private columnstage_code As Global.System.Data.DataColumn
        
        Private columnEHDI_Stage_desc As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columnpredischarge As Global.System.Data.DataColumn
        
        Private columnpredischarge_desc As Global.System.Data.DataColumn
        
        Private columnevent_change_datetime As Global.System.Data.DataColumn
        
        Private columnevent_change_user_id As Global.System.Data.DataColumn
        
        Private columntest_id As Global.System.Data.DataColumn
        
        Private columntest_type As Global.System.Data.DataColumn
        
        Private columntest_type_desc As Global.System.Data.DataColumn
        
        Private columnscreener_id As Global.System.Data.DataColumn
        
        Private columnTester_FullName As Global.System.Data.DataColumn
        
        Private columnear As Global.System.Data.DataColumn
        
        Private columnear_desc As Global.System.Data.DataColumn
        
        Private columnresult As Global.System.Data.DataColumn
        
        Private columnTest_Result_desc As Global.System.Data.DataColumn
        
        Private columntest_invalid As Global.System.Data.DataColumn
        
        Private columnreason_for_invalid As Global.System.Data.DataColumn
        
        Private columnclick_vs_tone As Global.System.Data.DataColumn
        
        Private columnclick_vs_tone_desc As Global.System.Data.DataColumn
        
        Private columnconduction As Global.System.Data.DataColumn
        
        Private columnconduction_desc As Global.System.Data.DataColumn
        
        Private columntymp_probe_frequency As Global.System.Data.DataColumn
        
        Private columnequip_test_id As Global.System.Data.DataColumn
        
        Private columnmerge_source_id As Global.System.Data.DataColumn
        
        Private columnEquipmentName As Global.System.Data.DataColumn
        
        Private columntest_date As Global.System.Data.DataColumn
        
        Private columntest_change_user_id As Global.System.Data.DataColumn
        
        Private columntest_change_datetime As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property event_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_id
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
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EHDI_Stage_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEHDI_Stage_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nursery_level_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_level_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property predischargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpredischarge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property predischarge_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpredischarge_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_change_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_change_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property screener_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnscreener_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Test_Result_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTest_Result_desc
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
        Public ReadOnly Property click_vs_tone_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclick_vs_tone_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conductionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconduction
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conduction_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconduction_desc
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
        Public ReadOnly Property EquipmentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEquipmentName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_change_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_change_datetime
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
        Public Overloads Function AddprocTestListForBabyRow( _
                    ByVal event_id As System.Guid,  _
                    ByVal baby_id As System.Guid,  _
                    ByVal facility_id As System.Guid,  _
                    ByVal facility_name As String,  _
                    ByVal stage_code As System.Guid,  _
                    ByVal EHDI_Stage_desc As String,  _
                    ByVal nursery_level_code As System.Guid,  _
                    ByVal predischarge As String,  _
                    ByVal predischarge_desc As String,  _
                    ByVal event_change_datetime As Date,  _
                    ByVal event_change_user_id As String,  _
                    ByVal test_id As System.Guid,  _
                    ByVal test_type As System.Guid,  _
                    ByVal test_type_desc As String,  _
                    ByVal screener_id As System.Guid,  _
                    ByVal Tester_FullName As String,  _
                    ByVal ear As String,  _
                    ByVal ear_desc As String,  _
                    ByVal result As System.Guid,  _
                    ByVal Test_Result_desc As String,  _
                    ByVal test_invalid As String,  _
                    ByVal reason_for_invalid As String,  _
                    ByVal click_vs_tone As String,  _
                    ByVal click_vs_tone_desc As String,  _
                    ByVal conduction As String,  _
                    ByVal conduction_desc As String,  _
                    ByVal tymp_probe_frequency As Integer,  _
                    ByVal equip_test_id As String,  _
                    ByVal merge_source_id As Integer,  _
                    ByVal EquipmentName As String,  _
                    ByVal test_date As Date,  _
                    ByVal test_change_user_id As String,  _
                    ByVal test_change_datetime As Date) As procTestListForBabyRow
            Dim rowprocTestListForBabyRow As procTestListForBabyRow = CType(Me.NewRow,procTestListForBabyRow)
            Dim columnValuesArray() As Object = New Object() {event_id, baby_id, facility_id, facility_name, stage_code, EHDI_Stage_desc, nursery_level_code, predischarge, predischarge_desc, event_change_datetime, event_change_user_id, test_id, test_type, test_type_desc, screener_id, Tester_FullName, ear, ear_desc, result, Test_Result_desc, test_invalid, reason_for_invalid, click_vs_tone, click_vs_tone_desc, conduction, conduction_desc, tymp_probe_frequency, equip_test_id, merge_source_id, EquipmentName, test_date, test_change_user_id, test_change_datetime}
            rowprocTestListForBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocTestListForBabyRow)
            Return rowprocTestListForBabyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBytest_id(ByVal test_id As System.Guid) As procTestListForBabyRow
            Return CType(Me.Rows.Find(New Object() {test_id}),procTestListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procTestListForBabyDataTable = CType(MyBase.Clone,procTestListForBabyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procTestListForBabyDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnevent_id = MyBase.Columns("event_id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnfacility_name = MyBase.Columns("facility_name")
            Me.columnstage_code = MyBase.Columns("stage_code")
            Me.columnEHDI_Stage_desc = MyBase.Columns("EHDI_Stage_desc")
            Me.columnnursery_level_code = MyBase.Columns("nursery_level_code")
            Me.columnpredischarge = MyBase.Columns("predischarge")
            Me.columnpredischarge_desc = MyBase.Columns("predischarge_desc")
            Me.columnevent_change_datetime = MyBase.Columns("event_change_datetime")
            Me.columnevent_change_user_id = MyBase.Columns("event_change_user_id")
            Me.columntest_id = MyBase.Columns("test_id")
            Me.columntest_type = MyBase.Columns("test_type")
            Me.columntest_type_desc = MyBase.Columns("test_type_desc")
            Me.columnscreener_id = MyBase.Columns("screener_id")
            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")
            Me.columnear = MyBase.Columns("ear")
            Me.columnear_desc = MyBase.Columns("ear_desc")
            Me.columnresult = MyBase.Columns("result")
            Me.columnTest_Result_desc = MyBase.Columns("Test_Result_desc")
            Me.columntest_invalid = MyBase.Columns("test_invalid")
            Me.columnreason_for_invalid = MyBase.Columns("reason_for_invalid")
            Me.columnclick_vs_tone = MyBase.Columns("click_vs_tone")
            Me.columnclick_vs_tone_desc = MyBase.Columns("click_vs_tone_desc")
            Me.columnconduction = MyBase.Columns("conduction")
            Me.columnconduction_desc = MyBase.Columns("conduction_desc")
            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")
            Me.columnequip_test_id = MyBase.Columns("equip_test_id")
            Me.columnmerge_source_id = MyBase.Columns("merge_source_id")
            Me.columnEquipmentName = MyBase.Columns("EquipmentName")
            Me.columntest_date = MyBase.Columns("test_date")
            Me.columntest_change_user_id = MyBase.Columns("test_change_user_id")
            Me.columntest_change_datetime = MyBase.Columns("test_change_datetime")
        End Sub
        
    End Class
    
End Class
End Namespace
