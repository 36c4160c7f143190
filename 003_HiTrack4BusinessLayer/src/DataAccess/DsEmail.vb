' Holds e-mail records in memory as one strongly typed table, each record having id and party_id
' GUIDs, text codes, a confidence number, start and end dates kept as separate day, month and year
' parts, and change-audit fields. DsEmail owns a single E_mailDataTable, which builds fifteen
' columns and a primary key on id. Each E_mailRow reads and writes its cells through the table's
' cached DataColumn fields, and the table re-raises the standard row events as
' E_mailRowChangeEvent. Both the dataset's table reference and the table's column fields are
' caches that InitVars must refresh whenever the underlying collections are rebuilt, as happens
' after deserialization, cloning, XML reading or table removal.
Option Strict Off
Option Explicit On

Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEmail"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsEmail
    Inherits BaseDataSet
    
    ''' <summary>
    ''' Cached typed reference to the table named "E_mail" in MyBase.Tables. InitClass sets it
    ''' during construction, and InitVars looks it up again by name, so it is Nothing whenever the
    ''' collection holds no table of that name.
    ''' </summary>
    Private tableE_mail As E_mailDataTable
    
    ''' <summary>
    ''' Backing field for the SchemaSerializationMode override. It starts as IncludeSchema, so
    ''' serialized output embeds the XML schema that the deserializing constructor and
    ''' ReadXmlSerializable read back.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds the fixed schema, then attaches SchemaChanged to the Tables and Relations
    ''' collections. The handler is attached only after InitClass, so adding the E_mail table during
    ''' setup never reaches it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket InitClass, so the dataset settings and the new table are
        ' applied as one initialization.
        Me.BeginInit
        Me.InitClass
        ' One handler serves both collections. It acts only on removals (see SchemaChanged), so a
        ' table added later by hand is not cached until InitVars is called.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds an instance from serialized state along one of two paths. The binary path only
    ''' refreshes references. The XML path recreates the schema from an embedded string and then
    ''' loads the data, before SchemaChanged is wired up.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In the binary case, InitVars(False) only re-reads tableE_mail and skips the table's
        ' column cache. The method then returns early, without reading the "XmlSchema" entry.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema arrives as an XML string under the "XmlSchema" key.
        ' SerializationInfo.GetValue throws when that key is absent.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema, the schema is first read into a scratch DataSet so the E_mail table
        ' can be recreated as the typed E_mailDataTable rather than a plain DataTable. In the
        ' other mode, the schema is read straight into this instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A schema without an "E_mail" table adds nothing here. In that case the InitVars call
            ' below leaves tableE_mail as Nothing.
            If (Not (ds.Tables("E_mail")) Is Nothing) Then
                MyBase.Tables.Add(New E_mailDataTable(ds.Tables("E_mail")))
            End If
            ' Dataset-level settings are copied from the scratch set so they match the serialized
            ' ones rather than the defaults.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The typed table built by the copying constructor has no columns yet. Merge, with
            ' preserveChanges False and MissingSchemaAction.Add, brings the columns, and any other
            ' tables in the scratch set, into this instance.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' This call must follow Merge. Before the merge, the column lookups in
            ' E_mailDataTable.InitVars would find nothing and every column field would be Nothing.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized rows into the schema just built. It has to run after both schema
        ' branches, because data cannot be placed into columns that do not yet exist.
        Me.GetSerializationData(info, context)
        ' Handlers are attached last, so the table additions made above never pass through
        ' SchemaChanged.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Typed entry point to the table. It returns the cached field without a lookup, so it is
    ''' Nothing if the last InitVars found no "E_mail" table.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property E_mail() As E_mailDataTable
        Get
            Return Me.tableE_mail
        End Get
    End Property
    
    ''' <summary>
    ''' The mode is stored per instance. Clone copies it explicitly because the base copy does not
    ''' carry this field.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the same collection as MyBase.Tables. It is shadowed only to hide it from designer
    ''' serialization; Relations below does the same.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Builds the fixed schema in the same way as the public constructor, but does not attach
    ''' SchemaChanged.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies the schema into a new DsEmail. InitVars then points the copy's cached
    ''' table and column fields at the copy's own collections, so the clone does not share this
    ''' instance's cached references.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsEmail = CType(MyBase.Clone,DsEmail)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' False stops designer serialization from persisting the Tables collection, which InitClass
    ''' recreates on construction. ShouldSerializeRelations below does the same for Relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the dataset back from XML. The two branches mirror the schema handling in the
    ''' deserializing constructor, and both end with InitVars so that the cached fields match
    ''' whatever was read.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears the existing tables, so the typed table added next does not clash with
            ' an existing "E_mail" table; Tables.Add rejects duplicate names. Removing the old
            ' table fires SchemaChanged, which leaves tableE_mail Nothing until the final
            ' InitVars.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' The scratch set takes both schema and data from the reader. Merge then moves the
            ' rows into the typed table created from the scratch table.
            ds.ReadXml(reader)
            If (Not (ds.Tables("E_mail")) Is Nothing) Then
                MyBase.Tables.Add(New E_mailDataTable(ds.Tables("E_mail")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an embedded schema, the XML is read into the existing typed table. InitVars
            ' afterwards re-caches any columns that the read added or replaced.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces this dataset's schema as an XmlSchema object by writing it to a memory stream and
    ''' parsing it back. Both GetTypedDataSetSchema and GetTypedTableSchema add the result to the
    ''' caller's schema set.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' Writing leaves the stream positioned at its end. Without rewinding, XmlSchema.Read would
        ' start there and find no content.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Refreshes both the dataset's table reference and that table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' The table is looked up by name. With no "E_mail" table, tableE_mail becomes Nothing and the
    ''' column refresh is skipped. A table of that name that is not an E_mailDataTable makes the
    ''' CType throw InvalidCastException. Passing False refreshes only the dataset-level reference.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableE_mail = CType(MyBase.Tables("E_mail"),E_mailDataTable)
        If (initTable = true) Then
            If (Not (Me.tableE_mail) Is Nothing) Then
                Me.tableE_mail.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the dataset's fixed identity and creates its only table. The table inherits Locale, and
    ''' with it culture-sensitive comparison and formatting, unless it sets its own.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEmail"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsEmail.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-GB")
        ' With EnforceConstraints on, the unique key on id and the non-null rules on id and
        ' party_id are checked on each row add or change, not deferred.
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' The reference is assigned directly at creation, so no InitVars call is needed on this
        ' path.
        Me.tableE_mail = New E_mailDataTable
        MyBase.Tables.Add(Me.tableE_mail)
    End Sub
    
    ''' <summary>
    ''' False keeps designer serialization from persisting the E_mail property's contents
    ''' separately.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeE_mail() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Runs for changes to the Tables and Relations collections. Only Remove triggers InitVars, so
    ''' a removed E_mail table stops being cached and tableE_mail becomes Nothing. Add and Refresh
    ''' are ignored.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named by the XmlSchemaProviderAttribute on the class. It creates a throwaway DsEmail on each
    ''' call, adds that instance's full schema to xs, and returns a complex type whose sequence
    ''' accepts any element in the dataset's namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEmail = New DsEmail
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the four typed row events that E_mailDataTable raises.
    ''' </summary>
    Public Delegate Sub E_mailRowChangeEventHandler(ByVal sender As Object, ByVal e As E_mailRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class E_mailDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Each column field is a cache. InitClass sets it when the column is created, and InitVars
        ''' looks it up again by name. The row accessors index cells through these fields, so a
        ''' field left Nothing makes the matching accessor fail.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        Private columnparty_id As Global.System.Data.DataColumn
        
        Private columnstatus_code As Global.System.Data.DataColumn
        
        Private columnpurpose As Global.System.Data.DataColumn
        
        Private columnsource As Global.System.Data.DataColumn
        
        Private columnconfidence_level As Global.System.Data.DataColumn
        
        Private columnstart_date_dy As Global.System.Data.DataColumn
        
        Private columnstart_date_mo As Global.System.Data.DataColumn
        
        Private columnstart_date_yr As Global.System.Data.DataColumn
        
        Private columnend_date_dy As Global.System.Data.DataColumn
        
        Private columnend_date_mo As Global.System.Data.DataColumn
        
        Private columnend_date_yr As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnemail_address As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' TableName is set before InitClass, so the name is in place while the columns and the key
        ''' constraint are built.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "E_mail"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only table-level settings from another table, not its columns or rows; DsEmail
        ''' fills in the columns afterwards with Merge. CaseSensitive, Locale and Namespace are
        ''' copied only when they differ from the source's dataset, so otherwise they stay
        ''' inherited. The source table must belong to a DataSet, since table.DataSet is
        ''' dereferenced.
        ''' </summary>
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
        
        ''' <summary>
        ''' The base constructor restores the table from serialized state. InitVars then re-binds
        ''' the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The column properties return the cached fields directly, with no lookup by name. They
        ''' suit filters, bindings and direct cell indexing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property party_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparty_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property status_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property purposeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpurpose
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sourceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsource
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property confidence_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfidence_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property start_date_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstart_date_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property start_date_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstart_date_mo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property start_date_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstart_date_yr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property end_date_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnend_date_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property end_date_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnend_date_mo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property end_date_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnend_date_yr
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
        Public ReadOnly Property email_addressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnemail_address
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count. A row marked by Delete stays counted until AcceptChanges, while
        ''' RemoveE_mailRow takes the row out at once.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Indexes Rows by position and throws for an index outside 0 to Count - 1. The cast to
        ''' E_mailRow succeeds because NewRowFromBuilder creates every row as that type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As E_mailRow
            Get
                Return CType(Me.Rows(index),E_mailRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the On... overrides below, each after the base
        ''' class has notified the untyped handlers.
        ''' </summary>
        Public Event E_mailRowChanging As E_mailRowChangeEventHandler
        
        Public Event E_mailRowChanged As E_mailRowChangeEventHandler
        
        Public Event E_mailRowDeleting As E_mailRowChangeEventHandler
        
        Public Event E_mailRowDeleted As E_mailRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewE_mailRow and not already be attached. A row that
        ''' breaks the id key or has a null id or party_id is rejected, and the row is not added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddE_mailRow(ByVal row As E_mailRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and attaches a row in one call, assigning a value to every column. To leave a
        ''' nullable column as DBNull, use NewE_mailRow and the property setters instead.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddE_mailRow( _
                    ByVal id As Global.System.Guid,  _
                    ByVal party_id As Global.System.Guid,  _
                    ByVal status_code As String,  _
                    ByVal purpose As String,  _
                    ByVal source As String,  _
                    ByVal confidence_level As Double,  _
                    ByVal start_date_dy As Byte,  _
                    ByVal start_date_mo As Byte,  _
                    ByVal start_date_yr As Short,  _
                    ByVal end_date_dy As Byte,  _
                    ByVal end_date_mo As Byte,  _
                    ByVal end_date_yr As Short,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal email_address As String) As E_mailRow
            Dim rowE_mailRow As E_mailRow = CType(Me.NewRow,E_mailRow)
            Dim columnValuesArray() As Object = New Object() {id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, change_datetime, change_user_id, email_address}
            ' ItemArray assigns by position: element 0 goes to id and element 14 to email_address.
            ' This order must follow the Columns.Add order in InitClass, or values land in the
            ' wrong columns and may fail type conversion.
            rowE_mailRow.ItemArray = columnValuesArray
            ' Adding enforces the key. A second row carrying an id already present raises
            ' ConstraintException, and that row is not added.
            Me.Rows.Add(rowE_mailRow)
            Return rowE_mailRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches the primary key, which the UniqueConstraint created in InitClass sets
        ''' to id. It returns Nothing when no row has that id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As Global.System.Guid) As E_mailRow
            Return CType(Me.Rows.Find(New Object() {id}),E_mailRow)
        End Function
        
        ''' <summary>
        ''' Enumerates Rows, yielding each row as an object. A For Each loop with an E_mailRow
        ''' variable works because every row is created as that type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base copy, InitVars re-binds the column fields to the clone's own Columns
        ''' collection, so they do not point at this table's columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As E_mailDataTable = CType(MyBase.Clone,E_mailDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets copies made by the base class, such as Clone, be created as E_mailDataTable rather
        ''' than a plain DataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New E_mailDataTable
        End Function
        
        ''' <summary>
        ''' Each lookup is by column name and yields Nothing for a column that is absent. The names
        ''' here must match those used in InitClass.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnparty_id = MyBase.Columns("party_id")
            Me.columnstatus_code = MyBase.Columns("status_code")
            Me.columnpurpose = MyBase.Columns("purpose")
            Me.columnsource = MyBase.Columns("source")
            Me.columnconfidence_level = MyBase.Columns("confidence_level")
            Me.columnstart_date_dy = MyBase.Columns("start_date_dy")
            Me.columnstart_date_mo = MyBase.Columns("start_date_mo")
            Me.columnstart_date_yr = MyBase.Columns("start_date_yr")
            Me.columnend_date_dy = MyBase.Columns("end_date_dy")
            Me.columnend_date_mo = MyBase.Columns("end_date_mo")
            Me.columnend_date_yr = MyBase.Columns("end_date_yr")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnemail_address = MyBase.Columns("email_address")
        End Sub
        
        ''' <summary>
        ''' The order of the Columns.Add calls sets each column's ordinal position. The positional
        ''' ItemArray in AddE_mailRow relies on that order.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnparty_id = New Global.System.Data.DataColumn("party_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparty_id)
            Me.columnstatus_code = New Global.System.Data.DataColumn("status_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus_code)
            Me.columnpurpose = New Global.System.Data.DataColumn("purpose", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpurpose)
            Me.columnsource = New Global.System.Data.DataColumn("source", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsource)
            Me.columnconfidence_level = New Global.System.Data.DataColumn("confidence_level", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfidence_level)
            Me.columnstart_date_dy = New Global.System.Data.DataColumn("start_date_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstart_date_dy)
            Me.columnstart_date_mo = New Global.System.Data.DataColumn("start_date_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstart_date_mo)
            Me.columnstart_date_yr = New Global.System.Data.DataColumn("start_date_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstart_date_yr)
            Me.columnend_date_dy = New Global.System.Data.DataColumn("end_date_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnend_date_dy)
            Me.columnend_date_mo = New Global.System.Data.DataColumn("end_date_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnend_date_mo)
            Me.columnend_date_yr = New Global.System.Data.DataColumn("end_date_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnend_date_yr)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnemail_address = New Global.System.Data.DataColumn("email_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnemail_address)
            ' The final True makes this constraint the table's PrimaryKey on id, which Rows.Find
            ' in FindByid needs.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            ' Only id and party_id refuse DBNull. Every other column accepts it, which is why
            ' E_mailRow offers Is...Null and Set...Null pairs only for those other columns.
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnparty_id.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached row that is not yet in Rows. Set at least id and party_id before
        ''' passing it to AddE_mailRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewE_mailRow() As E_mailRow
            Return CType(Me.NewRow,E_mailRow)
        End Function
        
        ''' <summary>
        ''' Makes every row this table creates an E_mailRow, which the casts in Item and in the
        ''' event overrides depend on.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New E_mailRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports E_mailRow as the row type, so row arrays created by the base class are typed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(E_mailRow)
        End Function
        
        ''' <summary>
        ''' The base call comes first, so plain RowChanged subscribers run before the typed
        ''' handlers. The check on the hidden backing delegate skips building event arguments when
        ''' no handler is attached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.E_mailRowChangedEvent) Is Nothing) Then
                RaiseEvent E_mailRowChanged(Me, New E_mailRowChangeEvent(CType(e.Row,E_mailRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs before the change is committed. An exception thrown from a handler propagates out
        ''' of the cell or row edit and aborts it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.E_mailRowChangingEvent) Is Nothing) Then
                RaiseEvent E_mailRowChanging(Me, New E_mailRowChangeEvent(CType(e.Row,E_mailRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' At this point the row is in the Deleted state, so a handler that reads its current
        ''' values gets DeletedRowInaccessibleException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.E_mailRowDeletedEvent) Is Nothing) Then
                RaiseEvent E_mailRowDeleted(Me, New E_mailRowChangeEvent(CType(e.Row,E_mailRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the row is marked deleted, while its current values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.E_mailRowDeletingEvent) Is Nothing) Then
                RaiseEvent E_mailRowDeleting(Me, New E_mailRowChangeEvent(CType(e.Row,E_mailRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Works like Delete followed by AcceptChanges for that row, so no Deleted-state row
        ''' remains for an update process to send.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveE_mailRow(ByVal row As E_mailRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes the table for XML serialization as a sequence of optional, repeatable XML
        ''' Schema elements followed by one required diffgram element. Two fixed attributes name the
        ''' dataset's namespace and the table type, so a reader can rebuild the typed table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsEmail = New DsEmail
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue lets any number of schema elements
            ' appear, including none.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 means the diffgram element, which holds the rows, must be present
            ' exactly once.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "E_mailDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class E_mailRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Taken from the owning table when the row is built. Every accessor below reads its column
        ''' through this reference's cached fields.
        ''' </summary>
        Private tableE_mail As E_mailDataTable
        
        ''' <summary>
        ''' Rows are built only through the DataRowBuilder that NewRow supplies, which ties each row
        ''' to its table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableE_mail = CType(Me.Table,E_mailDataTable)
        End Sub
        
        ''' <summary>
        ''' id has no DBNull guard because the column rejects nulls once a row is added. On a
        ''' detached row fresh from NewE_mailRow, reading id before setting it makes the cast throw
        ''' a bare InvalidCastException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableE_mail.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableE_mail.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property party_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableE_mail.party_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableE_mail.party_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Getters for nullable columns turn the InvalidCastException that a DBNull cell causes
        ''' into a StrongTypingException naming the column. Call the matching Is...Null method first
        ''' to avoid it. Every nullable property below follows this pattern.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.status_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status_code' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.status_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property purpose() As String
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.purposeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'purpose' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.purposeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property source() As String
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.sourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'source' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.sourceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Double cannot hold null, so DBNull here is reported as an exception rather than as 0.
        ''' Isconfidence_levelNull tells a missing value from a stored zero.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confidence_level() As Double
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.confidence_levelColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confidence_level' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.confidence_levelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Byte limits the day part to 0 through 255. Nothing in this code checks the three date
        ''' parts against one another, so day 31 with month 2 is stored exactly as given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property start_date_dy() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.start_date_dyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_date_dy' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.start_date_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property start_date_mo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.start_date_moColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_date_mo' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.start_date_moColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The year part is a Short, so values above 32767 cannot be stored and fail on assignment.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property start_date_yr() As Short
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.start_date_yrColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'start_date_yr' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.start_date_yrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property end_date_dy() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.end_date_dyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'end_date_dy' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.end_date_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property end_date_mo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.end_date_moColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'end_date_mo' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.end_date_moColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property end_date_yr() As Short
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.end_date_yrColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'end_date_yr' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.end_date_yrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value converts it to the column's Date type. A value that cannot be
        ''' converted raises an exception, and the cell keeps its old value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property email_address() As String
            Get
                Try 
                    Return CType(Me(Me.tableE_mail.email_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'email_address' in table 'E_mail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableE_mail.email_addressColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Is...Null returns True only when the cell holds DBNull. Set...Null writes DBNull, after
        ''' which the matching getter throws StrongTypingException until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstatus_codeNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.status_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstatus_codeNull()
            Me(Me.tableE_mail.status_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspurposeNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.purposeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpurposeNull()
            Me(Me.tableE_mail.purposeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssourceNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.sourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsourceNull()
            Me(Me.tableE_mail.sourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconfidence_levelNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.confidence_levelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconfidence_levelNull()
            Me(Me.tableE_mail.confidence_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Each date part can be null on its own, so a row may hold a year with no month or day.
        ''' Test all three parts before combining them into a date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstart_date_dyNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.start_date_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstart_date_dyNull()
            Me(Me.tableE_mail.start_date_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstart_date_moNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.start_date_moColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstart_date_moNull()
            Me(Me.tableE_mail.start_date_moColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstart_date_yrNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.start_date_yrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstart_date_yrNull()
            Me(Me.tableE_mail.start_date_yrColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isend_date_dyNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.end_date_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setend_date_dyNull()
            Me(Me.tableE_mail.end_date_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isend_date_moNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.end_date_moColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setend_date_moNull()
            Me(Me.tableE_mail.end_date_moColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isend_date_yrNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.end_date_yrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setend_date_yrNull()
            Me(Me.tableE_mail.end_date_yrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' The change time and change user are nullable independently, so a row can hold one
        ''' without the other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableE_mail.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableE_mail.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isemail_addressNull() As Boolean
            Return Me.IsNull(Me.tableE_mail.email_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setemail_addressNull()
            Me(Me.tableE_mail.email_addressColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class E_mailRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' Row and action are fixed when the event arguments are built and are exposed read-only
        ''' below.
        ''' </summary>
        Private eventRow As E_mailRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Built by the On... overrides of E_mailDataTable, from the row and the action of the
        ''' underlying DataRowChangeEventArgs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As E_mailRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As E_mailRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The DataRowAction passed through from the base event, for example Add, Change or Delete.
        ''' It lets one handler tell these cases apart.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
