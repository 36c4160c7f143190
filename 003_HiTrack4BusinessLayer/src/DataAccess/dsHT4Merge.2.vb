' Defines two typed row tables inside a typed DataSet: one holding classification rows keyed by a
' baby_id and classf_code pair, and one holding id and protocol_used strings. Each table has two
' ways to get its columns. InitClass builds the columns and constraints for a fresh table, while
' InitVars re-reads existing columns by name after cloning or deserialization, so the cached
' column fields always point at the table's own columns. Typed accessors cast the base rows, which
' works because NewRowFromBuilder creates the typed row class. The overridden On* hooks pass each
' row change to the base first, then re-raise it as a typed event. GetTypedTableSchema supplies
' the XML schema used when a table is serialized.
Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Partial Public Class Baby_ClassificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of Baby_ClassificationRow)
        
        ''' <summary>
        ''' Returns the cached column object, which InitClass or InitVars assigns, so callers can
        ''' read or write row values by column rather than by name string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property
        
        ''' <summary>
        ''' Mirrors Rows.Count, and Browsable(false) hides it from property browsers. An empty table
        ''' yields 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and casts the result. An index outside 0 to Count-1 throws from
        ''' the Rows collection, and the cast holds because rows are built through
        ''' NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Baby_ClassificationRow
            Get
                Return CType(Me.Rows(index),Baby_ClassificationRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, raised from the OnRowChanging, OnRowChanged,
        ''' OnRowDeleting and OnRowDeleted overrides below.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Baby_ClassificationRowChanging As Baby_ClassificationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Baby_ClassificationRowChanged As Baby_ClassificationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Baby_ClassificationRowDeleting As Baby_ClassificationRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Baby_ClassificationRowDeleted As Baby_ClassificationRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that is already filled in, normally one from NewBaby_ClassificationRow.
        ''' Rows.Add rejects a row that belongs to another table, and the table's key constraint
        ''' rejects a duplicate baby_id and classf_code pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddBaby_ClassificationRow(ByVal row As Baby_ClassificationRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds a row from values and adds it. The array order must match the column order set in
        ''' InitClass: baby_id, then classf_code, then description.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddBaby_ClassificationRow(ByVal parentBabyRowByFK_Baby_Baby_Classification As BabyRow, ByVal classf_code As System.Guid, ByVal description As String) As Baby_ClassificationRow
            Dim rowBaby_ClassificationRow As Baby_ClassificationRow = CType(Me.NewRow,Baby_ClassificationRow)
            ' Slot 0 starts as Nothing, and a Nothing entry in ItemArray leaves that column at its
            ' default. With no parent row, baby_id stays null, which the AllowDBNull rule from
            ' InitClass refuses when the row is added.
            Dim columnValuesArray() As Object = New Object() {Nothing, classf_code, description}
            If (Not (parentBabyRowByFK_Baby_Baby_Classification) Is Nothing) Then
                ' Copies the value in the parent BabyRow's first column into baby_id, tying this
                ' row to that parent.
                columnValuesArray(0) = parentBabyRowByFK_Baby_Baby_Classification(0)
            End If
            ' Assigning ItemArray sets every column in one step. A value that cannot convert to
            ' the column's type throws here, before the row joins the table.
            rowBaby_ClassificationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBaby_ClassificationRow)
            Return rowBaby_ClassificationRow
        End Function
        
        ''' <summary>
        ''' Looks the row up through the primary key that InitClass declares. The key values must be
        ''' given in key column order, baby_id first and then classf_code. The method returns
        ''' Nothing when no row has that exact pair.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindBybaby_idclassf_code(ByVal baby_id As System.Guid, ByVal classf_code As System.Guid) As Baby_ClassificationRow
            Return CType(Me.Rows.Find(New Object() {baby_id, classf_code}),Baby_ClassificationRow)
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new instance from CreateInstance, but the typed
        ''' column fields are not carried over. InitVars therefore rebinds them to the copy's own
        ''' columns, so the column properties refer to the clone and not to the source table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Baby_ClassificationDataTable = CType(MyBase.Clone,Baby_ClassificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets base operations such as Clone produce this typed class instead of a plain
        ''' DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Baby_ClassificationDataTable()
        End Function
        
        ''' <summary>
        ''' Rebinds the column fields by name. A name missing from Columns leaves its field as
        ''' Nothing, so these names must match the ones InitClass creates.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnclassf_code = MyBase.Columns("classf_code")
            Me.columndescription = MyBase.Columns("description")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes the column order, and that order is what
        ''' AddBaby_ClassificationRow's value array and ItemArray rely on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnclassf_code = New Global.System.Data.DataColumn("classf_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclassf_code)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            ' The final argument true makes this unique constraint the primary key, which is what
            ' Rows.Find in FindBybaby_idclassf_code searches. For example, the pairs (A, X) and
            ' (A, Y) can both exist, but a second (A, X) raises a constraint error.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Baby_ClassificationKey1", New Global.System.Data.DataColumn() {Me.columnbaby_id, Me.columnclassf_code}, true))
            ' Both key columns refuse null values, while description may stay null.
            Me.columnbaby_id.AllowDBNull = false
            Me.columnclassf_code.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row with this table's schema. It must be filled in and then passed to
        ''' AddBaby_ClassificationRow before it is part of the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewBaby_ClassificationRow() As Baby_ClassificationRow
            Return CType(Me.NewRow,Baby_ClassificationRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this, so every row the table creates is a Baby_ClassificationRow,
        ''' which keeps the typed casts in this class valid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Baby_ClassificationRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base table which row class it holds, for use when it builds typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Baby_ClassificationRow)
        End Function
        
        ''' <summary>
        ''' Lets the base table do its own change handling first, then raises the typed event. The
        ''' null check skips building event arguments when no handler is attached. The action value,
        ''' such as Add or Change, is passed through unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Baby_ClassificationRowChangedEvent) Is Nothing) Then
                RaiseEvent Baby_ClassificationRowChanged(Me, New Baby_ClassificationRowChangeEvent(CType(e.Row,Baby_ClassificationRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the change is applied, so handlers see the row before its new state takes
        ''' effect.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Baby_ClassificationRowChangingEvent) Is Nothing) Then
                RaiseEvent Baby_ClassificationRowChanging(Me, New Baby_ClassificationRowChangeEvent(CType(e.Row,Baby_ClassificationRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs after a row is marked deleted, then raises the typed Deleted event if anyone
        ''' listens.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Baby_ClassificationRowDeletedEvent) Is Nothing) Then
                RaiseEvent Baby_ClassificationRowDeleted(Me, New Baby_ClassificationRowChangeEvent(CType(e.Row,Baby_ClassificationRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before a row is marked deleted, raising the typed Deleting event when a handler
        ''' exists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Baby_ClassificationRowDeletingEvent) Is Nothing) Then
                RaiseEvent Baby_ClassificationRowDeleting(Me, New Baby_ClassificationRowChangeEvent(CType(e.Row,Baby_ClassificationRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out entirely, as a delete followed by accepting changes, so no
        ''' pending deletion stays behind for a later database update.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveBaby_ClassificationRow(ByVal row As Baby_ClassificationRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Acts as the XML schema provider named in the class attribute. It returns a complex type
        ''' that allows any number of XML Schema elements followed by one diffgram element, and it
        ''' makes sure the DataSet's schema is present in the given schema set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A throwaway DataSet instance, used only to read its Namespace and serializable
            ' schema.
            Dim ds As dsHT4Merge = New dsHT4Merge()
            ' MinOccurs 0 and a MaxOccurs of Decimal.MaxValue let zero or more XML Schema elements
            ' appear here. Lax processing validates them only where a schema is known.
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element,
            ' which carries the row data.
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            ' Fixed attributes record the DataSet namespace and this table's type name inside the
            ' returned type.
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Baby_ClassificationDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' When the set already holds schemas for this target namespace, each one is written
            ' out and compared with the DataSet schema byte by byte. A match returns early without
            ' adding the schema again.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Clears s2 so each candidate schema is written into an empty stream,
                        ' while s1 keeps the DataSet schema written once before the loop.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Streams of different lengths cannot match, so the byte comparison runs
                        ' only when the lengths agree. For example, 4,096 bytes against 4,100
                        ' bytes skips straight to the next candidate.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Reads byte pairs from both streams and stops at the first unequal
                            ' pair or at the end of s1. The Position test after the loop decides
                            ' whether this candidate counts as a match.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' The Finally block closes both memory streams on every exit, including the
                    ' early Return inside the loop.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when the namespace is absent from the set or no candidate matched, so the
            ' DataSet schema is added before the type is returned.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Exporting_FacilityDataTable
        Inherits Global.System.Data.TypedTableBase(Of Exporting_FacilityRow)
        
        ''' <summary>
        ''' Cached column objects for the two columns, set by InitClass for a new table or by
        ''' InitVars for a cloned or deserialized one.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        Private columnprotocol_used As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' BeginInit and EndInit wrap InitClass, so the columns are added as one initialization
        ''' step before the table is used.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Exporting_Facility"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table and creates no columns.
        ''' CaseSensitive, Locale and Namespace are copied only when they differ from the source
        ''' table's DataSet; otherwise they stay unset here. The source table must belong to a
        ''' DataSet, because its DataSet properties are read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared through their ToString text, that is, by culture name.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Deserialization constructor. The base restores the columns and rows from the serialized
        ''' data, and InitVars then binds the cached fields to those restored columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property protocol_usedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprotocol_used
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, and hidden from property browsers. An empty table returns 0.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Positional access with a cast to the typed row. An out-of-range index throws from the
        ''' Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Exporting_FacilityRow
            Get
                Return CType(Me.Rows(index),Exporting_FacilityRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed events raised by the On* overrides below after the base handling has run.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Exporting_FacilityRowChanging As Exporting_FacilityRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Exporting_FacilityRowChanged As Exporting_FacilityRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Exporting_FacilityRowDeleting As Exporting_FacilityRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Exporting_FacilityRowDeleted As Exporting_FacilityRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row that has already been built. Because this table defines no key or uniqueness
        ''' constraint, identical rows can be added any number of times.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddExporting_FacilityRow(ByVal row As Exporting_FacilityRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order id, then protocol_used, must follow the column order from InitClass. A
        ''' Nothing argument leaves that column null, which this table allows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddExporting_FacilityRow(ByVal id As String, ByVal protocol_used As String) As Exporting_FacilityRow
            Dim rowExporting_FacilityRow As Exporting_FacilityRow = CType(Me.NewRow,Exporting_FacilityRow)
            Dim columnValuesArray() As Object = New Object() {id, protocol_used}
            rowExporting_FacilityRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowExporting_FacilityRow)
            Return rowExporting_FacilityRow
        End Function
        
        ''' <summary>
        ''' Rebinds the typed column fields to the clone's columns, so idColumn and
        ''' protocol_usedColumn refer to the copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Exporting_FacilityDataTable = CType(MyBase.Clone,Exporting_FacilityDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base cloning produce an Exporting_FacilityDataTable rather than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Exporting_FacilityDataTable()
        End Function
        
        ''' <summary>
        ''' Looks the columns up by name. A missing name leaves the field as Nothing, so these names
        ''' must match InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnprotocol_used = MyBase.Columns("protocol_used")
        End Sub
        
        ''' <summary>
        ''' Creates two nullable string columns and no constraints. With no primary key, this table
        ''' has no Find-by-key method, and Rows.Find would not work on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnprotocol_used = New Global.System.Data.DataColumn("protocol_used", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprotocol_used)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row, which becomes part of the table only after it is passed to
        ''' AddExporting_FacilityRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewExporting_FacilityRow() As Exporting_FacilityRow
            Return CType(Me.NewRow,Exporting_FacilityRow)
        End Function
        
        ''' <summary>
        ''' Called by the base NewRow, which guarantees that the Exporting_FacilityRow casts in this
        ''' class hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Exporting_FacilityRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Exporting_FacilityRow)
        End Function
        
        ''' <summary>
        ''' The base handling runs first, then the typed event is raised only if a handler is
        ''' attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Exporting_FacilityRowChangedEvent) Is Nothing) Then
                RaiseEvent Exporting_FacilityRowChanged(Me, New Exporting_FacilityRowChangeEvent(CType(e.Row,Exporting_FacilityRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the change is applied, so handlers see the row before its new values take
        ''' effect.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Exporting_FacilityRowChangingEvent) Is Nothing) Then
                RaiseEvent Exporting_FacilityRowChanging(Me, New Exporting_FacilityRowChangeEvent(CType(e.Row,Exporting_FacilityRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised after the row is marked deleted, once the base has handled the deletion.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Exporting_FacilityRowDeletedEvent) Is Nothing) Then
                RaiseEvent Exporting_FacilityRowDeleted(Me, New Exporting_FacilityRowChangeEvent(CType(e.Row,Exporting_FacilityRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
End Namespace
