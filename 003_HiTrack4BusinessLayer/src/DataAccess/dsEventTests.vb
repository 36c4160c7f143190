' Defines strongly typed ADO.NET tables nested in the dsEventTests dataset. One table holds test
' rows keyed by a Guid ID, one maps a Guid id to a screener name, and one holds event status codes
' with descriptions. A new table builds its columns in InitClass, bracketed by BeginInit and
' EndInit. Clone and the deserialization constructor instead receive columns from the base class,
' so they call InitVars to bind the column fields by name. Every row the base DataTable creates
' comes from NewRowFromBuilder, which makes the typed casts valid; the On* overrides re-raise each
' base row event as a typed event, and GetTypedTableSchema supplies each table's XML schema.
Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsEventTests
    Inherits BaseDataSet
    
    Partial Public Class procTestListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Rows.Find searches the table's primary key, which InitClass sets to ID through the
        ''' TestPrimary constraint. It returns Nothing when no row has that ID, and casting Nothing
        ''' gives Nothing rather than an error.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As System.Guid) As procTestListForBabyRow
            Return CType(Me.Rows.Find(New Object() {ID}),procTestListForBabyRow)
        End Function
        
        ''' <summary>
        ''' Returns the DataRowCollection enumerator, so For Each over the table yields the rows as
        ''' Object in collection order, and callers cast them to procTestListForBabyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' MyBase.Clone copies the schema into an instance built by CreateInstance, so the cast to
        ''' this type succeeds. InitVars then points the column fields at the clone's own columns,
        ''' so typed accessors on the clone never reach the source table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procTestListForBabyDataTable = CType(MyBase.Clone,procTestListForBabyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' The base DataTable calls this whenever it needs an empty table of the same type, for
        ''' example in Clone or Copy, so the copies keep the typed class instead of becoming a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procTestListForBabyDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnevent_id = MyBase.Columns("event_id")
            Me.columntest_type = MyBase.Columns("test_type")
            Me.columnscreener_id = MyBase.Columns("screener_id")
            Me.columnear = MyBase.Columns("ear")
            Me.columnresult = MyBase.Columns("result")
            Me.columntest_invalid = MyBase.Columns("test_invalid")
            Me.columnreason_for_invalid = MyBase.Columns("reason_for_invalid")
            Me.columnclick_vs_tone = MyBase.Columns("click_vs_tone")
            Me.columnconduction = MyBase.Columns("conduction")
            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")
            Me.columnequip_test_id = MyBase.Columns("equip_test_id")
            Me.columnmerge_source_id = MyBase.Columns("merge_source_id")
            Me.columntest_date = MyBase.Columns("test_date")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnevent_id = New Global.System.Data.DataColumn("event_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_id)
            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type)
            Me.columnscreener_id = New Global.System.Data.DataColumn("screener_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscreener_id)
            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnresult = New Global.System.Data.DataColumn("result", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresult)
            Me.columntest_invalid = New Global.System.Data.DataColumn("test_invalid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_invalid)
            Me.columnreason_for_invalid = New Global.System.Data.DataColumn("reason_for_invalid", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason_for_invalid)
            Me.columnclick_vs_tone = New Global.System.Data.DataColumn("click_vs_tone", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone)
            Me.columnconduction = New Global.System.Data.DataColumn("conduction", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction)
            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntymp_probe_frequency)
            Me.columnequip_test_id = New Global.System.Data.DataColumn("equip_test_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnequip_test_id)
            Me.columnmerge_source_id = New Global.System.Data.DataColumn("merge_source_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_source_id)
            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_date)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            ' The True argument makes TestPrimary the table's PrimaryKey, which FindByID depends
            ' on. Adding a second row with an ID already present throws a ConstraintException.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("TestPrimary", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            ' Together with ID, only event_id, test_type and result reject DBNull. All other
            ' columns can be left empty on a row.
            Me.columnevent_id.AllowDBNull = false
            Me.columntest_type.AllowDBNull = false
            Me.columnresult.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocTestListForBabyRow() As procTestListForBabyRow
            Return CType(Me.NewRow,procTestListForBabyRow)
        End Function
        
        ''' <summary>
        ''' The base table calls this for every row it creates, including rows made while loading or
        ''' merging data. Returning the typed row here is what keeps every CType to
        ''' procTestListForBabyRow in this class valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procTestListForBabyRow(builder)
        End Function
        
        ''' <summary>
        ''' The base class uses this type when it builds row arrays, so arrays it returns, such as
        ''' those from Select, hold elements of procTestListForBabyRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procTestListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procTestListForBabyRowChanged(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procTestListForBabyRowChanging(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procTestListForBabyRowDeleted(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procTestListForBabyRowDeleting(Me, New procTestListForBabyRowChangeEvent(CType(e.Row,procTestListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocTestListForBabyRow(ByVal row As procTestListForBabyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A throwaway dataset instance supplies both the serializable schema and the namespace
            ' value used for the fixed attribute below.
            Dim ds As dsEventTests = New dsEventTests
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' A MaxOccurs of Decimal.MaxValue is written as unbounded in the schema.
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' With MinOccurs set to 1 and MaxOccurs left at its default of 1, exactly one diffgram
            ' element is required.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' This fixed value has to match the table's class name so the schema names the right
            ' table type.
            attribute2.FixedValue = "procTestListForBabyDataTable"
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
    Partial Public Class vwPersonFullDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Both column fields are set either by InitClass for a new table or by InitVars when the
        ''' columns come from Clone or deserialization.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        Private columnScreenerName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vwPersonFull"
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
        Public ReadOnly Property ScreenerNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScreenerName
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(false) hides Count from designer property grids. It returns the number of rows
        ''' in Rows, including rows marked Deleted that have not been accepted yet.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As vwPersonFullRow
            Get
                Return CType(Me.Rows(index),vwPersonFullRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the four base row events, raised by the On* overrides further
        ''' down.
        ''' </summary>
        Public Event vwPersonFullRowChanging As vwPersonFullRowChangeEventHandler
        
        Public Event vwPersonFullRowChanged As vwPersonFullRowChangeEventHandler
        
        Public Event vwPersonFullRowDeleting As vwPersonFullRowChangeEventHandler
        
        Public Event vwPersonFullRowDeleted As vwPersonFullRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddvwPersonFullRow(ByVal row As vwPersonFullRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddvwPersonFullRow(ByVal id As System.Guid, ByVal ScreenerName As String) As vwPersonFullRow
            Dim rowvwPersonFullRow As vwPersonFullRow = CType(Me.NewRow,vwPersonFullRow)
            Dim columnValuesArray() As Object = New Object() {id, ScreenerName}
            rowvwPersonFullRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvwPersonFullRow)
            Return rowvwPersonFullRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As vwPersonFullRow
            Return CType(Me.Rows.Find(New Object() {id}),vwPersonFullRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vwPersonFullDataTable = CType(MyBase.Clone,vwPersonFullDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vwPersonFullDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' An unknown column name leaves the field as Nothing, and idColumn and
            ' ScreenerNameColumn then return Nothing.
            Me.columnid = MyBase.Columns("id")
            Me.columnScreenerName = MyBase.Columns("ScreenerName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' id is added first and ScreenerName second, and that order is the one
            ' AddvwPersonFullRow fills through ItemArray.
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnScreenerName = New Global.System.Data.DataColumn("ScreenerName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScreenerName)
            ' The True argument makes id the PrimaryKey through the Screeners constraint.
            ' ScreenerName has no constraint and may be DBNull or repeated.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Screeners", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewvwPersonFullRow() As vwPersonFullRow
            Return CType(Me.NewRow,vwPersonFullRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vwPersonFullRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vwPersonFullRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base event fires before the typed vwPersonFullRowChanged event, in the same
            ' order as in the test table.
            MyBase.OnRowChanged(e)
            RaiseEvent vwPersonFullRowChanged(Me, New vwPersonFullRowChangeEvent(CType(e.Row,vwPersonFullRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent vwPersonFullRowChanging(Me, New vwPersonFullRowChangeEvent(CType(e.Row,vwPersonFullRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent vwPersonFullRowDeleted(Me, New vwPersonFullRowChangeEvent(CType(e.Row,vwPersonFullRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent vwPersonFullRowDeleting(Me, New vwPersonFullRowChangeEvent(CType(e.Row,vwPersonFullRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovevwPersonFullRow(ByVal row As vwPersonFullRow)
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
            ' Must match this class name so the schema identifies vwPersonFullDataTable.
            attribute2.FixedValue = "vwPersonFullDataTable"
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
    Partial Public Class EventStatusDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EventStatus"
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
        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As EventStatusRow
            Get
                Return CType(Me.Rows(index),EventStatusRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed row events for EventStatus rows, carrying the row as EventStatusRow to
        ''' subscribers.
        ''' </summary>
        Public Event EventStatusRowChanging As EventStatusRowChangeEventHandler
        
        Public Event EventStatusRowChanged As EventStatusRowChangeEventHandler
        
        Public Event EventStatusRowDeleting As EventStatusRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
