'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsNeedDxReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsNeedDxReport
    Inherits Global.System.Data.DataSet
    
    Private tableheader As headerDataTable
    
    Private tablecriteria As criteriaDataTable
    
    Private tableBabyInfo As BabyInfoDataTable
    
    Private tableNotes As NotesDataTable
    
    Private relationBabyInfoNotes As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' Builds an empty set with all four tables, the BabyInfo-to-Notes constraint and relation,
    ''' then attaches the schema-change listener so the cached table fields can follow later
    ''' removals.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        ' BeginInit and EndInit bracket the schema construction so the base DataSet treats the
        ' table and relation adds in InitClass as one initialization.
        Me.BeginInit
        ' InitClass creates the tables, the foreign key and the relation, and fills every cached
        ' field before any caller can reach the typed properties.
        Me.InitClass
        ' One handler serves both collections; it is attached only after InitClass, and it acts
        ' only on removals, so the initial adds never reset the cached fields.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        ' Hooked on the base collection, which is the same object the shadowed Tables property
        ' returns.
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        ' Ends the initialization begun above; from here the set is ready for rows.
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Rebuilds the set when it is deserialized, by one of two routes. If the payload is binary,
    ''' the base constructor has already restored the tables and only the fields are bound.
    ''' Otherwise the schema is read from the XML text stored under "XmlSchema", the tables are
    ''' rebuilt from it, and the rows are loaded with GetSerializationData. The schema-change
    ''' handlers are attached on both routes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        ' The False argument tells the base constructor not to build the schema itself, because
        ' this constructor does that below.
        MyBase.New(info, context, false)
        ' In the binary case the base has already restored the tables, so no schema text is
        ' parsed.
        If (Me.IsBinarySerialized(info, context) = true) Then
            ' InitVars(False) binds only the set's table and relation fields; each typed table's
            ' own serialization constructor already calls its InitVars to bind its column fields.
            Me.InitVars(false)
            ' The handler is attached even on this early-return route, so the cached fields still
            ' follow any later table or relation removal.
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returning here skips the XML schema path and GetSerializationData, because the
            ' binary payload has already been applied by the base constructor.
            Return
        End If
        ' The schema comes as XSD text, and both branches below parse it from this one string.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the stored schema defines the tables. Any other mode reads the schema
        ' straight into this instance in the Else branch.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' A plain DataSet is used as a scratch copy so the untyped tables read from the schema
            ' can be wrapped in typed table classes before they join this set.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' Only the schema is read here, so the scratch set holds column, constraint and
            ' relation definitions but no rows.
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            ' A table that is missing from the schema is skipped. Its field then stays Nothing
            ' after InitVars, and the matching property returns Nothing.
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            ' The criteria table gets the same treatment: the typed wrapper copies only
            ' table-level settings, and its columns arrive in the Merge below.
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            ' Wrapping BabyInfo as a BabyInfoDataTable means rows created later are BabyInfoRow
            ' instances, through its NewRowFromBuilder.
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            ' Notes is wrapped last, so the Merge below can attach the BabyInfoNotes relation
            ' between two typed tables that both already exist.
            If (Not (ds.Tables("Notes")) Is Nothing) Then
                MyBase.Tables.Add(New NotesDataTable(ds.Tables("Notes")))
            End If
            ' The set-level identity and settings are copied from the parsed schema before
            ' merging, so the merged tables inherit them.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            ' Locale and CaseSensitive are copied before Merge because the table wrappers copied
            ' their own values only when they differed from the source set's values.
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            ' EnforceConstraints is taken from the schema as well, so it is in force once Merge
            ' adds the constraints.
            Me.EnforceConstraints = ds.EnforceConstraints
            ' With MissingSchemaAction.Add, Merge adds the columns, constraints and relations
            ' found in the scratch set to the typed tables, which start with no columns. The False
            ' argument means changes are not preserved.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' The full InitVars runs after Merge because only then do the tables have columns, so
            ' each table's column fields can now be bound.
            Me.InitVars
        Else
            ' In the other mode the schema is read directly into this instance, with no typed
            ' wrapping step.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Loads the serialized row data into whichever schema the branches above produced.
        Me.GetSerializationData(info, context)
        ' The handler is attached last so the table adds made during reconstruction do not trigger
        ' it.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached header table. It is Nothing only if that table was removed or was missing
    ''' from a deserialized schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property header() As headerDataTable
        Get
            Return Me.tableheader
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached criteria table, which holds one string column, criteriaName.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached BabyInfo table. Its id column is the primary key and the parent side of
    ''' the BabyInfoNotes relation.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property
    
    ''' <summary>
    ''' Returns the cached Notes table, whose baby_id column points at BabyInfo.id.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Notes() As NotesDataTable
        Get
            Return Me.tableNotes
        End Get
    End Property
    
    ''' <summary>
    ''' The value is kept in the field rather than in the base class, so Clone copies it explicitly.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            ' Returns the stored mode. InitClass sets IncludeSchema, so a new set starts with that
            ' value.
            Return Me._schemaSerializationMode
        End Get
        Set
            ' The set accessor stores the value without checks.
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed only to hide the collection from designer serialization. It returns the same base
    ''' collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadowed for the same reason as Tables. The deserialization constructor hooks removals on
    ''' this collection through Me.Relations.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Called by the base DataSet when it asks the derived set to build its own schema. It runs
    ''' InitClass inside a BeginInit/EndInit pair, just as the public constructor does.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        ' BeginInit here matches the public constructor, so schema construction behaves the same
        ' on both paths.
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' Copies the set through the base Clone, then fixes what the base copy cannot know about.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        ' The base Clone returns an instance of the runtime type, so the cast to DsNeedDxReport
        ' succeeds.
        Dim cln As DsNeedDxReport = CType(MyBase.Clone,DsNeedDxReport)
        ' InitVars points the clone's cached table, column and relation fields at the clone's own
        ' tables. Without it they could still refer to tables that are not in the clone.
        cln.InitVars
        ' The mode lives in a private field the base copy does not carry, so it is copied by hand.
        ' Otherwise the clone keeps the default that InitClass sets.
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False stops the designer from writing out the Tables collection, because InitClass
    ''' recreates it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False stops the designer from writing out the Relations collection, because
    ''' InitClass recreates BabyInfoNotes.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reads the set from an XmlReader during XML serialization. When the stream includes a schema
    ''' it is rebuilt like the deserialization constructor; otherwise ReadXml fills the existing
    ''' schema.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        ' The mode is detected from the reader's content. This decides whether the tables are
        ' rebuilt or reused.
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset clears all tables and relations, so the typed tables added below are the only
            ' ones in the set.
            Me.Reset
            ' Schema and data are read into a scratch set first, so the typed table classes can
            ' wrap the untyped tables.
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ' Unlike the constructor, this reads schema and rows together, so the Merge below
            ' brings the rows across as well.
            ds.ReadXml(reader)
            ' Absent tables are skipped, exactly as in the deserialization constructor.
            If (Not (ds.Tables("header")) Is Nothing) Then
                MyBase.Tables.Add(New headerDataTable(ds.Tables("header")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("Notes")) Is Nothing) Then
                MyBase.Tables.Add(New NotesDataTable(ds.Tables("Notes")))
            End If
            ' The set-level settings are copied before Merge so the merged tables inherit them.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Merge adds the scratch set's columns, relations and rows into the typed tables, so
            ' rows become typed rows built by each table's NewRowFromBuilder.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars binds the cached fields to the rebuilt tables and columns.
            Me.InitVars
        Else
            ' In this branch the schema created by InitClass stays in place and the reader
            ' supplies only data.
            Me.ReadXml(reader)
            ' InitVars still runs, in case ReadXml changed the tables or columns.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Returns the set's XSD as a parsed XmlSchema object. GetTypedDataSetSchema and each table's
    ''' GetTypedTableSchema call it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        ' A memory stream holds the schema text between writing and reading it back.
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
        ' Nothing as the encoding leaves the writer on its default encoding for the stream.
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The stream is rewound to the start. Without this the reader would start at the end and
        ' find no schema.
        stream.Position = 0
        ' XmlSchema.Read parses the bytes written above. The Nothing argument means no validation
        ' callback is given.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Convenience overload that also binds each table's column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' Binds the cached table and relation fields to what is now in the collections, looking each
    ''' up by name. When initTable is True, each table found also rebinds its own column fields.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' The lookup returns Nothing when no table is called "header". The If below then skips the
        ' column binding.
        Me.tableheader = CType(MyBase.Tables("header"),headerDataTable)
        ' initTable is False only on the binary deserialization route, where the tables have
        ' already bound their columns.
        If (initTable = true) Then
            If (Not (Me.tableheader) Is Nothing) Then
                Me.tableheader.InitVars
            End If
        End If
        ' Same lookup for criteria. A missing table leaves the field Nothing.
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
        ' BabyInfo's column fields include idColumn, which the relation and NotesRow.BabyInfoRow
        ' depend on.
        Me.tableBabyInfo = CType(MyBase.Tables("BabyInfo"),BabyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBabyInfo) Is Nothing) Then
                Me.tableBabyInfo.InitVars
            End If
        End If
        ' Notes is bound last. Its baby_idColumn field is the child side of the relation.
        Me.tableNotes = CType(MyBase.Tables("Notes"),NotesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNotes) Is Nothing) Then
                Me.tableNotes.InitVars
            End If
        End If
        ' The relation is looked up by name and becomes Nothing if it was removed. That keeps the
        ' field consistent with the collection after SchemaChanged runs.
        Me.relationBabyInfoNotes = Me.Relations("BabyInfoNotes")
    End Sub
    
    ''' <summary>
    ''' Defines the set's schema: its name and settings, the four tables, and the link between
    ''' BabyInfo and Notes. It runs from the public constructor and from InitializeDerivedDataSet.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        ' These name and namespace values are the identity written to XML and schema output.
        ' GetTypedTableSchema copies the namespace into its fixed attribute.
        Me.DataSetName = "DsNeedDxReport"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsNeedDxReport.xsd"
        ' With constraints enforced, the unique keys and the BabyInfoNotes foreign key are checked
        ' on every row add and change.
        Me.EnforceConstraints = true
        ' Sets the starting mode. Clone later copies this field to its copy.
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        ' Each typed table builds its own columns in its constructor, so it is complete before
        ' being added here.
        Me.tableheader = New headerDataTable
        ' Tables are added before the constraint below, because the ForeignKeyConstraint refers to
        ' columns of both tables.
        MyBase.Tables.Add(Me.tableheader)
        Me.tablecriteria = New criteriaDataTable
        MyBase.Tables.Add(Me.tablecriteria)
        Me.tableBabyInfo = New BabyInfoDataTable
        MyBase.Tables.Add(Me.tableBabyInfo)
        Me.tableNotes = New NotesDataTable
        MyBase.Tables.Add(Me.tableNotes)
        ' The constraint needs BabyInfo.id to be unique. BabyInfoDataTable.InitClass already
        ' guarantees this with its primary-key UniqueConstraint.
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        ' Links the single parent column BabyInfo.id to the single child column Notes.baby_id.
        ' Both are Guid columns, and the link only works with matching types.
        fkc = New Global.System.Data.ForeignKeyConstraint("BabyInfoNotes", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableNotes.baby_idColumn})
        ' The constraint is added to the child table, Notes. From then on a Notes row whose
        ' baby_id has no matching BabyInfo id is rejected while constraints are enforced.
        Me.tableNotes.Constraints.Add(fkc)
        ' With AcceptRejectRule.None, AcceptChanges and RejectChanges on a BabyInfo row are not
        ' passed down to its Notes rows.
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        ' Cascade delete: deleting a BabyInfo row also deletes the Notes rows whose baby_id equals
        ' its id.
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        ' Cascade update: changing a BabyInfo id rewrites baby_id in the matching Notes rows, so
        ' they stay attached.
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        ' The last argument, False, stops the relation from creating its own constraints, because
        ' the foreign key above is already in place.
        Me.relationBabyInfoNotes = New Global.System.Data.DataRelation("BabyInfoNotes", New Global.System.Data.DataColumn() {Me.tableBabyInfo.idColumn}, New Global.System.Data.DataColumn() {Me.tableNotes.baby_idColumn}, false)
        ' Adding the relation enables BabyInfoRow.GetNotesRows and NotesRow.BabyInfoRow, which
        ' both look it up by the name BabyInfoNotes.
        Me.Relations.Add(Me.relationBabyInfoNotes)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the designer from writing out the header property, just as
    ''' ShouldSerializeTables does for the collection.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeheader() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the criteria property out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the BabyInfo property out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBabyInfo() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the Notes property out of designer serialization.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeNotes() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Shared handler for changes to the Tables and Relations collections. It keeps the cached
    ''' fields from pointing at removed objects.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        ' Additions are ignored because InitClass and the readers bind the fields themselves. Only
        ' removals need the fields looked up again.
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            ' After a removal, InitVars sets the field of the removed table or relation to
            ' Nothing, because its name lookup no longer succeeds.
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Provides the XML schema type for the set, as named in the class's
    ''' XmlSchemaProviderAttribute. The full set schema goes into xs, and the returned type is a
    ''' sequence holding one wildcard element.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance is created only to produce the schema and namespace; its data is never
        ' used.
        Dim ds As DsNeedDxReport = New DsNeedDxReport
        ' The complex type returned to the caller; its content is the sequence built below.
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        ' Adds the whole set schema to the caller's schema set, so the wildcard below can resolve
        ' against it.
        xs.Add(ds.GetSchemaSerializable)
        ' An any particle accepts any element from the set's namespace, so the content is
        ' validated against the schema added above.
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        ' The wildcard is limited to the set's own namespace, the same value InitClass assigns.
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        ' The sequence becomes the content of the returned type.
        type.Particle = sequence
        Return type
    End Function
    
    ''' <summary>
    ''' Handler type for the four typed header row events. It receives the table as sender and a
    ''' headerRowChangeEvent.
    ''' </summary>
    Public Delegate Sub headerRowChangeEventHandler(ByVal sender As Object, ByVal e As headerRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the criteria table's typed row events.
    ''' </summary>
    Public Delegate Sub criteriaRowChangeEventHandler(ByVal sender As Object, ByVal e As criteriaRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the BabyInfo table's typed row events.
    ''' </summary>
    Public Delegate Sub BabyInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As BabyInfoRowChangeEvent)
    
    ''' <summary>
    ''' Handler type for the Notes table's typed row events.
    ''' </summary>
    Public Delegate Sub NotesRowChangeEventHandler(ByVal sender As Object, ByVal e As NotesRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class headerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached reference to the ReportName column, set in InitClass and refreshed by InitVars
        ''' after cloning or deserialization.
        ''' </summary>
        Private columnReportName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached reference to the column named "Date". Its row property is _Date, because Date is
        ''' a Visual Basic keyword.
        ''' </summary>
        Private columnDate As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached reference to the FacilityName column.
        ''' </summary>
        Private columnFacilityName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached reference to the SortByDisplayName column, the last of the four header columns.
        ''' </summary>
        Private columnSortByDisplayName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates a complete header table with its four string columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name must be "header", because DsNeedDxReport.InitVars finds the table by that
            ' exact name.
            Me.TableName = "header"
            ' BeginInit and EndInit wrap the column setup so the table treats it as one
            ' initialization.
            Me.BeginInit
            ' InitClass adds the four columns and fills their cached fields.
            Me.InitClass
            ' Ends the initialization begun above.
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps the shape of an existing untyped table without copying its columns or rows. The
        ''' set's readers add those later through Merge. The source table must belong to a DataSet,
        ''' because its settings are compared with that set's settings.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            ' The name is copied so Merge can match this wrapper to the source table by name.
            Me.TableName = table.TableName
            ' CaseSensitive is copied only when the source table overrides its set's value.
            ' Otherwise the wrapper keeps following whatever set it joins.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by name, for example "en-US" against "en-US". The table's
            ' Locale is pinned only when that name differs from its set's.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespace is also copied only when it differs from the set's, so a table that
            ' shares the set's namespace keeps inheriting it.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' The prefix and minimum capacity are copied unconditionally.
            Me.Prefix = table.Prefix
            ' MinimumCapacity sets how many rows the table pre-allocates space for.
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' Binary deserialization constructor. The base restores columns and rows, then InitVars
        ''' rebinds the column fields by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the serialized columns and rows before any field is
            ' bound.
            MyBase.New(info, context)
            ' Without this the column properties would return Nothing, because InitClass does not
            ' run on this route.
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Exposes the ReportName column for binding, filtering or passing to row indexers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ReportNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReportName
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes the column named "Date". Column-name lookups use "Date", while the row property
        ''' is _Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDate
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes the FacilityName column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FacilityNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFacilityName
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes the SortByDisplayName column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortByDisplayNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSortByDisplayName
            End Get
        End Property
        
        ''' <summary>
        ''' Mirrors Rows.Count. Browsable(False) keeps it out of property grids.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer over Rows. An index outside 0 to Count - 1 throws, just as Rows does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As headerRow
            Get
                ' The cast succeeds because NewRowFromBuilder makes every row of this table a
                ' headerRow.
                Return CType(Me.Rows(index),headerRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised just before a row change is applied. Handlers receive the typed row and the
        ''' DataRowAction.
        ''' </summary>
        Public Event headerRowChanging As headerRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a row change has been applied.
        ''' </summary>
        Public Event headerRowChanged As headerRowChangeEventHandler
        
        ''' <summary>
        ''' Raised before a row is deleted, while its values can still be read.
        ''' </summary>
        Public Event headerRowDeleting As headerRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a row is deleted.
        ''' </summary>
        Public Event headerRowDeleted As headerRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built with NewheaderRow. A row that already belongs to a table is rejected by
        ''' Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddheaderRow(ByVal row As headerRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds, fills and adds a header row in one call, then returns it so the caller can keep
        ''' a reference.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddheaderRow(ByVal ReportName As String, ByVal _Date As String, ByVal FacilityName As String, ByVal SortByDisplayName As String) As headerRow
            ' NewRow goes through NewRowFromBuilder, so the detached row is a typed headerRow.
            Dim rowheaderRow As headerRow = CType(Me.NewRow,headerRow)
            ' The order must match the order in which InitClass adds columns: ReportName at 0,
            ' Date at 1, FacilityName at 2, SortByDisplayName at 3. Reordering either list puts
            ' values into the wrong columns.
            Dim columnValuesArray() As Object = New Object() {ReportName, _Date, FacilityName, SortByDisplayName}
            ' All four values are set in one ItemArray assignment while the row is still detached.
            rowheaderRow.ItemArray = columnValuesArray
            ' Adding the row fires the Changing and Changed events with the Add action.
            Me.Rows.Add(rowheaderRow)
            ' Returns the row that was just added.
            Return rowheaderRow
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the rows directly. Each item comes back as Object and must be cast to
        ''' headerRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Clones the table structure and rebinds the column fields to the clone's own columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds its copy through CreateInstance, so the cast to
            ' headerDataTable succeeds.
            Dim cln As headerDataTable = CType(MyBase.Clone,headerDataTable)
            ' Without InitVars the clone's column properties would be Nothing, because
            ' CreateInstance's columns are replaced by the copied schema.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Lets the base class create typed copies (Clone, Copy and similar) instead of plain
        ''' DataTables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New headerDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds the four column fields by name. A name that is no longer in Columns leaves its
        ''' field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The lookups use the column names InitClass assigns, so renaming a column there needs
            ' the same change here.
            Me.columnReportName = MyBase.Columns("ReportName")
            Me.columnDate = MyBase.Columns("Date")
            Me.columnFacilityName = MyBase.Columns("FacilityName")
            Me.columnSortByDisplayName = MyBase.Columns("SortByDisplayName")
        End Sub
        
        ''' <summary>
        ''' Creates the four string columns in the order AddheaderRow expects. Element mapping
        ''' writes each column as a child element in XML.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' The Nothing argument means the column has no expression, so it stores values rather
            ' than computing them.
            Me.columnReportName = New Global.System.Data.DataColumn("ReportName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReportName)
            ' The column keeps the name "Date" in the table and in XML. Only the row property is
            ' renamed.
            Me.columnDate = New Global.System.Data.DataColumn("Date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            ' These extended properties record the row property name _Date and the column name
            ' Date. They are written into schema output along with the column.
            Me.columnDate.ExtendedProperties.Add("Generator_ColumnPropNameInRow", "_Date")
            Me.columnDate.ExtendedProperties.Add("Generator_UserColumnName", "Date")
            ' The column is added only after its extended properties are set, so they are part of
            ' it from the start.
            MyBase.Columns.Add(Me.columnDate)
            Me.columnFacilityName = New Global.System.Data.DataColumn("FacilityName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFacilityName)
            ' SortByDisplayName is added last and becomes position 3 in ItemArray.
            Me.columnSortByDisplayName = New Global.System.Data.DataColumn("SortByDisplayName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortByDisplayName)
        End Sub
        
        ''' <summary>
        ''' Creates a detached typed row whose column values are unset until the caller assigns
        ''' them. It joins the table only through AddheaderRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewheaderRow() As headerRow
            Return CType(Me.NewRow,headerRow)
        End Function
        
        ''' <summary>
        ''' The base class calls this for every new row, which is how NewRow, Merge and
        ''' deserialization all end up with headerRow instances.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New headerRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the row type to the base class, which uses it when it needs typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(headerRow)
        End Function
        
        ''' <summary>
        ''' Raises the typed Changed event after the base RowChanged event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base call goes first, so plain RowChanged handlers run before the typed
            ' handlers.
            MyBase.OnRowChanged(e)
            ' headerRowChangedEvent is the hidden field Visual Basic keeps for the event. Checking
            ' it avoids building an event object when no one is listening.
            If (Not (Me.headerRowChangedEvent) Is Nothing) Then
                ' The base row is cast to headerRow so handlers get the typed accessors, and the
                ' DataRowAction is passed along.
                RaiseEvent headerRowChanged(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Changing event after the base RowChanging event. An exception from
        ''' either handler stops the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.headerRowChangingEvent) Is Nothing) Then
                ' Handlers receive the row before the change is applied.
                RaiseEvent headerRowChanging(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Deleted event after the base RowDeleted event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.headerRowDeletedEvent) Is Nothing) Then
                RaiseEvent headerRowDeleted(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Deleting event after the base RowDeleting event, while the row still
        ''' holds its values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.headerRowDeletingEvent) Is Nothing) Then
                RaiseEvent headerRowDeleting(Me, New headerRowChangeEvent(CType(e.Row,headerRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table through Rows.Remove. This raises the deletion events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveheaderRow(ByVal row As headerRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Provides the XML schema type for the table, as named in the class's
        ''' XmlSchemaProviderAttribute. It adds the whole set schema to xs and describes the table
        ''' as lax wildcards plus two fixed attributes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' The complex type handed back to the XML serializer.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' The table has no schema of its own to export, so a throwaway set instance supplies
            ' the full schema and namespace.
            Dim ds As DsNeedDxReport = New DsNeedDxReport
            ' The full set schema goes into the caller's set, so this table type sits alongside
            ' the other tables' definitions.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' The first wildcard accepts elements from the XML Schema namespace, which lets an
            ' inline schema come before the data.
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 makes the inline schema optional.
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how an unbounded maxOccurs is set on this object model.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates the matching elements when their definitions are known and
            ' skips them otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            ' The second wildcard takes the diffgram element, which carries the rows together with
            ' their change state.
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 requires exactly one diffgram element after the optional schema.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            ' The "namespace" attribute tells readers which namespace the table's data uses.
            attribute1.Name = "namespace"
            ' It holds the fixed value of the set's namespace, so it always matches what InitClass
            ' assigns.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' The "tableTypeName" attribute records the typed class name for this table.
            attribute2.FixedValue = "headerDataTable"
            type.Attributes.Add(attribute2)
            ' The sequence of the two wildcards becomes the content of the returned type.
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class criteriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached reference to the table's only column, criteriaName.
        ''' </summary>
        Private columncriteriaName As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the criteria table with its single string column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name must be "criteria", because the set's InitVars looks the table up by that
            ' name.
            Me.TableName = "criteria"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps the shape of an existing table so Merge can fill it later. Like the header
        ''' wrapper, it needs the source table to belong to a DataSet.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace below are copied only when they differ from the
            ' source set's values, so matching values stay inherited.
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
        ''' Binary deserialization constructor. The base restores the column and rows, then InitVars
        ''' rebinds the single field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Exposes the criteriaName column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property criteriaNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriteriaName
            End Get
        End Property
        
        ''' <summary>
        ''' Row count, mirroring Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. An out-of-range index throws just as Rows does, and the cast succeeds
        ''' because every row is a criteriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As criteriaRow
            Get
                Return CType(Me.Rows(index),criteriaRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a row change. With a single column, the row passed here carries at most
        ''' one value.
        ''' </summary>
        Public Event criteriaRowChanging As criteriaRowChangeEventHandler
        
        Public Event criteriaRowChanged As criteriaRowChangeEventHandler
        
        Public Event criteriaRowDeleting As criteriaRowChangeEventHandler
        
        ''' <summary>
        ''' Raised after a row is deleted.
        ''' </summary>
        Public Event criteriaRowDeleted As criteriaRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row created with NewcriteriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddcriteriaRow(ByVal row As criteriaRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates and adds a row that holds just the given name. A single-element ItemArray
        ''' matches the table's single column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddcriteriaRow(ByVal criteriaName As String) As criteriaRow
            Dim rowcriteriaRow As criteriaRow = CType(Me.NewRow,criteriaRow)
            ' Position 0 is the only column, criteriaName.
            Dim columnValuesArray() As Object = New Object() {criteriaName}
            rowcriteriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcriteriaRow)
            Return rowcriteriaRow
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the rows. Each item is Object and must be cast to criteriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Copies the structure and rebinds the column field on the copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As criteriaDataTable = CType(MyBase.Clone,criteriaDataTable)
            ' Rebinding is needed because the copy has its own criteriaName column.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base copies of this table typed criteria tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New criteriaDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds the column field by name. If the column is absent, the field becomes Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The name used here must match the one given in InitClass.
            Me.columncriteriaName = MyBase.Columns("criteriaName")
        End Sub
        
        ''' <summary>
        ''' Defines the single column as a string mapped to an XML element.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' No expression is set, so the column stores plain values.
            Me.columncriteriaName = New Global.System.Data.DataColumn("criteriaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriteriaName)
        End Sub
        
        ''' <summary>
        ''' Returns a detached criteriaRow for the caller to fill before adding it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewcriteriaRow() As criteriaRow
            Return CType(Me.NewRow,criteriaRow)
        End Function
        
        ''' <summary>
        ''' Every new row of this table is built as a criteriaRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New criteriaRow(builder)
        End Function
        
        ''' <summary>
        ''' Gives the base class the row type it needs for typed row arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(criteriaRow)
        End Function
        
        ''' <summary>
        ''' Runs the base RowChanged handlers first, then the typed event if anyone subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.criteriaRowChangedEvent) Is Nothing) Then
                RaiseEvent criteriaRowChanged(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs the base RowChanging handlers first, then the typed event. A throwing handler
        ''' cancels the change.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.criteriaRowChangingEvent) Is Nothing) Then
                RaiseEvent criteriaRowChanging(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs the base RowDeleted handlers first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.criteriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent criteriaRowDeleted(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Runs the base RowDeleting handlers first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.criteriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent criteriaRowDeleting(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row from the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovecriteriaRow(ByVal row As criteriaRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds this table's XML schema type. The structure is the same as the header table's;
        ''' only the fixed tableTypeName value differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A throwaway set instance supplies the full schema and the namespace value.
            Dim ds As DsNeedDxReport = New DsNeedDxReport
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
            ' The fixed type name tells readers which typed class this table maps to.
            attribute2.FixedValue = "criteriaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached primary-key column. It is a Guid, cannot be null and must be unique, and
        ''' Notes.baby_id refers to it.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached baby_name column, which is read-only once its row is in the table.
        ''' </summary>
        Private columnbaby_name As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached birth_date column. It holds text, not a Date value, and is read-only after the
        ''' row is added.
        ''' </summary>
        Private columnbirth_date As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached medical_id column, a nullable string.
        ''' </summary>
        Private columnmedical_id As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached computed_data_baby_id column, a Guid that cannot be null, so every row must have
        ''' it set before being added.
        ''' </summary>
        Private columncomputed_data_baby_id As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The first of twelve test columns: left and right sides for stages 1 and 2, each with a
        ''' Date, a type and a result. Only the four date columns are typed Date and read-only.
        ''' </summary>
        Private columnstage1_L_TestDate As Global.System.Data.DataColumn
        
        Private columnstage1_L_TestType As Global.System.Data.DataColumn
        
        Private columnstage1_L_TestResult As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestDate As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestType As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestResult As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Stage 2 columns follow the same date, type and result pattern as stage 1.
        ''' </summary>
        Private columnstage2_L_TestDate As Global.System.Data.DataColumn
        
        Private columnstage2_L_TestType As Global.System.Data.DataColumn
        
        Private columnstage2_L_TestResult As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestDate As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestType As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestResult As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' birth_facility is read-only. The separate birth_facility_name column below is writable.
        ''' </summary>
        Private columnbirth_facility As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Recom_action_desc is read-only. The related Recom_action_status column at the end of the
        ''' table is writable.
        ''' </summary>
        Private columnRecom_action_desc As Global.System.Data.DataColumn
        
        Private columnconfirmed_date As Global.System.Data.DataColumn
        
        Private columntarget_date As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' contact_baby_id is a nullable Guid, unlike id and computed_data_baby_id.
        ''' </summary>
        Private columncontact_baby_id As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The PC_ columns start here: an id Guid, then name, phone, three address lines, city,
        ''' state, zip and language, all nullable.
        ''' </summary>
        Private columnPC_id As Global.System.Data.DataColumn
        
        Private columnPC_last_name As Global.System.Data.DataColumn
        
        Private columnPC_first_name As Global.System.Data.DataColumn
        
        Private columnPC_ph_number As Global.System.Data.DataColumn
        
        Private columnPC_line_1 As Global.System.Data.DataColumn
        
        Private columnPC_line_2 As Global.System.Data.DataColumn
        
        Private columnPC_line_3 As Global.System.Data.DataColumn
        
        Private columnPC_city As Global.System.Data.DataColumn
        
        Private columnPC_state As Global.System.Data.DataColumn
        
        Private columnPC_zip As Global.System.Data.DataColumn
        
        Private columnPC_language As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached Age_in_weeks column, the table's only Integer column.
        ''' </summary>
        Private columnAge_in_weeks As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The Physician_ columns hold a nullable Guid id and two name strings.
        ''' </summary>
        Private columnPhysician_id As Global.System.Data.DataColumn
        
        Private columnPhysician_last_name As Global.System.Data.DataColumn
        
        Private columnPhysician_first_name As Global.System.Data.DataColumn
        
        Private columnbirth_facility_name As Global.System.Data.DataColumn
        
        Private columnnursery As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' baby_tracking_status and the two HeadResult columns after it are plain nullable strings.
        ''' </summary>
        Private columnbaby_tracking_status As Global.System.Data.DataColumn
        
        Private columnHeadResultIn As Global.System.Data.DataColumn
        
        Private columnHeadResultOut As Global.System.Data.DataColumn
        
        Private columnRecom_action_status As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the BabyInfo table with its 43 columns and its primary-key constraint.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name must be "BabyInfo", because both the set's InitVars and the foreign-key
            ' setup find it by this name.
            Me.TableName = "BabyInfo"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps an existing table's settings without columns. The columns and the primary key come
        ''' in later through Merge.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Table-level settings are copied only when they differ from the source set's, as in
            ' the other table wrappers.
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
        ''' Binary deserialization constructor. The base restores columns, constraints and rows,
        ''' then InitVars rebinds all 43 fields.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            ' Until InitVars runs, every column property would return Nothing on this route.
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' The key column, used by FindByid, by the BabyInfoNotes relation and by the set's
        ''' foreign-key setup.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property medical_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmedical_id
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes computed_data_baby_id, a non-null Guid column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property computed_data_baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomputed_data_baby_id
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes the stage 1 left test date. Its values are Date, not text.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_facilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_facility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Recom_action_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecom_action_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property confirmed_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property target_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntarget_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property contact_baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontact_baby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_last_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_first_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_ph_numberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_ph_number
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_line_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_line_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_line_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_line_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_line_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_line_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_cityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_city
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_state
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_zip
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PC_languageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPC_language
            End Get
        End Property
        
        ''' <summary>
        ''' Exposes the Integer Age_in_weeks column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age_in_weeksColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge_in_weeks
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_last_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_first_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_facility_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nurseryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_tracking_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_tracking_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Recom_action_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRecom_action_status
            End Get
        End Property
        
        ''' <summary>
        ''' Row count, mirroring Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. Out-of-range indexes throw just as Rows does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BabyInfoRow
            Get
                Return CType(Me.Rows(index),BabyInfoRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a change to a BabyInfo row. Handlers can cancel the change by throwing.
        ''' </summary>
        Public Event BabyInfoRowChanging As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowChanged As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowDeleting As BabyInfoRowChangeEventHandler
        
        Public Event BabyInfoRowDeleted As BabyInfoRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared BabyInfoRow. The id must be unique and computed_data_baby_id must be
        ''' set, or the add fails.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Builds and adds a row from all 43 values at once. The Guid, Date and Integer parameters
        ''' are value types, so this overload cannot leave those columns null; to do that, use
        ''' NewBabyInfoRow and set the columns one by one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyInfoRow(ByVal id As System.Guid, ByVal baby_name As String, ByVal birth_date As String, ByVal medical_id As String, ByVal computed_data_baby_id As System.Guid, ByVal stage1_L_TestDate As Date, ByVal stage1_L_TestType As String, ByVal stage1_L_TestResult As String, ByVal stage1_R_TestDate As Date, ByVal stage1_R_TestType As String, ByVal stage1_R_TestResult As String, ByVal stage2_L_TestDate As Date, ByVal stage2_L_TestType As String, ByVal stage2_L_TestResult As String, ByVal stage2_R_TestDate As Date, ByVal stage2_R_TestType As String, ByVal stage2_R_TestResult As String, ByVal birth_facility As String, ByVal Recom_action_desc As String, ByVal confirmed_date As String, ByVal target_date As String, ByVal contact_baby_id As System.Guid, ByVal PC_id As System.Guid, ByVal PC_last_name As String, ByVal PC_first_name As String, ByVal PC_ph_number As String, ByVal PC_line_1 As String, ByVal PC_line_2 As String, ByVal PC_line_3 As String, ByVal PC_city As String, ByVal PC_state As String, ByVal PC_zip As String, ByVal PC_language As String, ByVal Age_in_weeks As Integer, ByVal Physician_id As System.Guid, ByVal Physician_last_name As String, ByVal Physician_first_name As String, ByVal birth_facility_name As String, ByVal nursery As String, ByVal baby_tracking_status As String, ByVal HeadResultIn As String, ByVal HeadResultOut As String, ByVal Recom_action_status As String) As BabyInfoRow
            ' The detached row is a BabyInfoRow because NewRowFromBuilder builds every row of this
            ' table as one.
            Dim rowBabyInfoRow As BabyInfoRow = CType(Me.NewRow,BabyInfoRow)
            ' The array order follows InitClass: id at 0, computed_data_baby_id at 4,
            ' stage1_L_TestDate at 5, contact_baby_id at 21, Age_in_weeks at 33,
            ' Recom_action_status at 42. That makes 43 values for 43 columns.
            Dim columnValuesArray() As Object = New Object() {id, baby_name, birth_date, medical_id, computed_data_baby_id, stage1_L_TestDate, stage1_L_TestType, stage1_L_TestResult, stage1_R_TestDate, stage1_R_TestType, stage1_R_TestResult, stage2_L_TestDate, stage2_L_TestType, stage2_L_TestResult, stage2_R_TestDate, stage2_R_TestType, stage2_R_TestResult, birth_facility, Recom_action_desc, confirmed_date, target_date, contact_baby_id, PC_id, PC_last_name, PC_first_name, PC_ph_number, PC_line_1, PC_line_2, PC_line_3, PC_city, PC_state, PC_zip, PC_language, Age_in_weeks, Physician_id, Physician_last_name, Physician_first_name, birth_facility_name, nursery, baby_tracking_status, HeadResultIn, HeadResultOut, Recom_action_status}
            ' ItemArray is set while the row is still detached, which is the only time the
            ' read-only columns such as baby_name and the test dates accept values.
            rowBabyInfoRow.ItemArray = columnValuesArray
            ' The add checks the primary key: a duplicate id is rejected and the row is not added.
            Me.Rows.Add(rowBabyInfoRow)
            Return rowBabyInfoRow
        End Function
        
        ''' <summary>
        ''' Finds a row by primary key. It returns Nothing when no row has that id.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As BabyInfoRow
            ' Rows.Find works because InitClass marks the id UniqueConstraint as the primary key.
            ' The one-element array matches that one-column key.
            Return CType(Me.Rows.Find(New Object() {id}),BabyInfoRow)
        End Function
        
        ''' <summary>
        ''' Lets For Each walk the rows. Each item is Object and must be cast to BabyInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Copies the structure, including the key constraint, and rebinds the 43 column fields on
        ''' the copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BabyInfoDataTable = CType(MyBase.Clone,BabyInfoDataTable)
            ' Without this, every column property on the clone would still be Nothing.
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base copies of this table typed BabyInfo tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BabyInfoDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds every column field by name after cloning or deserialization. A missing name
        ''' leaves that field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            ' The lookup names must match InitClass exactly. A rename there with no rename here
            ' leaves the property returning Nothing.
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_name = MyBase.Columns("baby_name")
            Me.columnbirth_date = MyBase.Columns("birth_date")
            Me.columnmedical_id = MyBase.Columns("medical_id")
            Me.columncomputed_data_baby_id = MyBase.Columns("computed_data_baby_id")
            Me.columnstage1_L_TestDate = MyBase.Columns("stage1_L_TestDate")
            Me.columnstage1_L_TestType = MyBase.Columns("stage1_L_TestType")
            Me.columnstage1_L_TestResult = MyBase.Columns("stage1_L_TestResult")
            Me.columnstage1_R_TestDate = MyBase.Columns("stage1_R_TestDate")
            Me.columnstage1_R_TestType = MyBase.Columns("stage1_R_TestType")
            Me.columnstage1_R_TestResult = MyBase.Columns("stage1_R_TestResult")
            Me.columnstage2_L_TestDate = MyBase.Columns("stage2_L_TestDate")
            Me.columnstage2_L_TestType = MyBase.Columns("stage2_L_TestType")
            Me.columnstage2_L_TestResult = MyBase.Columns("stage2_L_TestResult")
            Me.columnstage2_R_TestDate = MyBase.Columns("stage2_R_TestDate")
            Me.columnstage2_R_TestType = MyBase.Columns("stage2_R_TestType")
            Me.columnstage2_R_TestResult = MyBase.Columns("stage2_R_TestResult")
            Me.columnbirth_facility = MyBase.Columns("birth_facility")
            Me.columnRecom_action_desc = MyBase.Columns("Recom_action_desc")
            Me.columnconfirmed_date = MyBase.Columns("confirmed_date")
            Me.columntarget_date = MyBase.Columns("target_date")
            Me.columncontact_baby_id = MyBase.Columns("contact_baby_id")
            Me.columnPC_id = MyBase.Columns("PC_id")
            Me.columnPC_last_name = MyBase.Columns("PC_last_name")
            Me.columnPC_first_name = MyBase.Columns("PC_first_name")
            Me.columnPC_ph_number = MyBase.Columns("PC_ph_number")
            Me.columnPC_line_1 = MyBase.Columns("PC_line_1")
            Me.columnPC_line_2 = MyBase.Columns("PC_line_2")
            Me.columnPC_line_3 = MyBase.Columns("PC_line_3")
            Me.columnPC_city = MyBase.Columns("PC_city")
            Me.columnPC_state = MyBase.Columns("PC_state")
            Me.columnPC_zip = MyBase.Columns("PC_zip")
            Me.columnPC_language = MyBase.Columns("PC_language")
            Me.columnAge_in_weeks = MyBase.Columns("Age_in_weeks")
            Me.columnPhysician_id = MyBase.Columns("Physician_id")
            Me.columnPhysician_last_name = MyBase.Columns("Physician_last_name")
            Me.columnPhysician_first_name = MyBase.Columns("Physician_first_name")
            Me.columnbirth_facility_name = MyBase.Columns("birth_facility_name")
            Me.columnnursery = MyBase.Columns("nursery")
            Me.columnbaby_tracking_status = MyBase.Columns("baby_tracking_status")
            Me.columnHeadResultIn = MyBase.Columns("HeadResultIn")
            Me.columnHeadResultOut = MyBase.Columns("HeadResultOut")
            Me.columnRecom_action_status = MyBase.Columns("Recom_action_status")
        End Sub
        
        ''' <summary>
        ''' Defines the 43 columns in the order AddBabyInfoRow expects, then adds the key and the
        ''' null and read-only rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' id comes first, at position 0. NotesDataTable.AddNotesRow reads the parent's key as
            ' item 0, so moving this column would break that call.
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_name = New Global.System.Data.DataColumn("baby_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_name)
            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_date)
            Me.columnmedical_id = New Global.System.Data.DataColumn("medical_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmedical_id)
            ' computed_data_baby_id is also a Guid, at position 4.
            Me.columncomputed_data_baby_id = New Global.System.Data.DataColumn("computed_data_baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomputed_data_baby_id)
            ' The four test-date columns are typed Date. The other date-like columns, such as
            ' birth_date and confirmed_date, are strings.
            Me.columnstage1_L_TestDate = New Global.System.Data.DataColumn("stage1_L_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestDate)
            Me.columnstage1_L_TestType = New Global.System.Data.DataColumn("stage1_L_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestType)
            Me.columnstage1_L_TestResult = New Global.System.Data.DataColumn("stage1_L_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestResult)
            Me.columnstage1_R_TestDate = New Global.System.Data.DataColumn("stage1_R_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestDate)
            Me.columnstage1_R_TestType = New Global.System.Data.DataColumn("stage1_R_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestType)
            Me.columnstage1_R_TestResult = New Global.System.Data.DataColumn("stage1_R_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestResult)
            Me.columnstage2_L_TestDate = New Global.System.Data.DataColumn("stage2_L_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestDate)
            Me.columnstage2_L_TestType = New Global.System.Data.DataColumn("stage2_L_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestType)
            Me.columnstage2_L_TestResult = New Global.System.Data.DataColumn("stage2_L_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestResult)
            Me.columnstage2_R_TestDate = New Global.System.Data.DataColumn("stage2_R_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestDate)
            Me.columnstage2_R_TestType = New Global.System.Data.DataColumn("stage2_R_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestType)
            Me.columnstage2_R_TestResult = New Global.System.Data.DataColumn("stage2_R_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestResult)
            Me.columnbirth_facility = New Global.System.Data.DataColumn("birth_facility", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_facility)
            Me.columnRecom_action_desc = New Global.System.Data.DataColumn("Recom_action_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecom_action_desc)
            ' confirmed_date and target_date are stored as text and made read-only further down.
            Me.columnconfirmed_date = New Global.System.Data.DataColumn("confirmed_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed_date)
            Me.columntarget_date = New Global.System.Data.DataColumn("target_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntarget_date)
            ' contact_baby_id is a Guid like the key, but stays nullable.
            Me.columncontact_baby_id = New Global.System.Data.DataColumn("contact_baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_baby_id)
            Me.columnPC_id = New Global.System.Data.DataColumn("PC_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_id)
            Me.columnPC_last_name = New Global.System.Data.DataColumn("PC_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_last_name)
            Me.columnPC_first_name = New Global.System.Data.DataColumn("PC_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_first_name)
            Me.columnPC_ph_number = New Global.System.Data.DataColumn("PC_ph_number", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_ph_number)
            Me.columnPC_line_1 = New Global.System.Data.DataColumn("PC_line_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_1)
            Me.columnPC_line_2 = New Global.System.Data.DataColumn("PC_line_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_2)
            Me.columnPC_line_3 = New Global.System.Data.DataColumn("PC_line_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_3)
            Me.columnPC_city = New Global.System.Data.DataColumn("PC_city", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_city)
            Me.columnPC_state = New Global.System.Data.DataColumn("PC_state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_state)
            Me.columnPC_zip = New Global.System.Data.DataColumn("PC_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_zip)
            Me.columnPC_language = New Global.System.Data.DataColumn("PC_language", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_language)
            ' Age_in_weeks is the only Integer column, so reading it while null fails in its typed
            ' getter.
            Me.columnAge_in_weeks = New Global.System.Data.DataColumn("Age_in_weeks", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge_in_weeks)
            Me.columnPhysician_id = New Global.System.Data.DataColumn("Physician_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_id)
            Me.columnPhysician_last_name = New Global.System.Data.DataColumn("Physician_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_last_name)
            Me.columnPhysician_first_name = New Global.System.Data.DataColumn("Physician_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_first_name)
            Me.columnbirth_facility_name = New Global.System.Data.DataColumn("birth_facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_facility_name)
            Me.columnnursery = New Global.System.Data.DataColumn("nursery", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery)
            Me.columnbaby_tracking_status = New Global.System.Data.DataColumn("baby_tracking_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_tracking_status)
            Me.columnHeadResultIn = New Global.System.Data.DataColumn("HeadResultIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeadResultIn)
            Me.columnHeadResultOut = New Global.System.Data.DataColumn("HeadResultOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeadResultOut)
            Me.columnRecom_action_status = New Global.System.Data.DataColumn("Recom_action_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRecom_action_status)
            ' The last argument, True, makes this constraint the primary key, which Rows.Find
            ' relies on and which the BabyInfoNotes foreign key needs on its parent column.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DsNeedDxReportKey1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            ' id cannot be null, so a new row without an id is rejected when it is added.
            Me.columnid.AllowDBNull = false
            ' Unique is also set on the column itself, in line with the constraint above.
            Me.columnid.Unique = true
            ' A read-only column accepts a value only while its row is detached. After the row
            ' joins the table, setting baby_name, even to null, throws.
            Me.columnbaby_name.ReadOnly = true
            Me.columnbirth_date.ReadOnly = true
            ' computed_data_baby_id has no default, so an added row without a value for it is
            ' rejected.
            Me.columncomputed_data_baby_id.AllowDBNull = false
            ' All four test-date columns are read-only, so values must come through ItemArray or
            ' the setters before the row is added.
            Me.columnstage1_L_TestDate.ReadOnly = true
            Me.columnstage1_R_TestDate.ReadOnly = true
            Me.columnstage2_L_TestDate.ReadOnly = true
            Me.columnstage2_R_TestDate.ReadOnly = true
            ' birth_facility, Recom_action_desc, confirmed_date and target_date are locked the
            ' same way.
            Me.columnbirth_facility.ReadOnly = true
            Me.columnRecom_action_desc.ReadOnly = true
            Me.columnconfirmed_date.ReadOnly = true
            Me.columntarget_date.ReadOnly = true
        End Sub
        
        ''' <summary>
        ''' Returns a detached BabyInfoRow. While detached, even the read-only columns can be
        ''' assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBabyInfoRow() As BabyInfoRow
            Return CType(Me.NewRow,BabyInfoRow)
        End Function
        
        ''' <summary>
        ''' Every new row, whether from NewRow, Merge or deserialization, is built as a BabyInfoRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BabyInfoRow(builder)
        End Function
        
        ''' <summary>
        ''' The row type lets the base class create typed arrays for this table's rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BabyInfoRow)
        End Function
        
        ''' <summary>
        ''' Base RowChanged handlers run first, then the typed BabyInfoRowChanged handlers.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BabyInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowChanged(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Base RowChanging handlers run first, then the typed handlers, before the change is
        ''' committed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BabyInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowChanging(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raises the typed Deleted event after the base event. A cascaded delete of child Notes
        ''' rows also raises events on the Notes table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BabyInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowDeleted(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Base RowDeleting handlers run first, then the typed event, while the row's values are
        ''' still readable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BabyInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowDeleting(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the row. Through the cascade delete rule, its Notes rows are deleted as well.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds this table's XML schema type: the full set schema added to xs, then lax wildcards
        ''' for an optional inline schema and one diffgram.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsNeedDxReport = New DsNeedDxReport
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
            ' The fixed type name identifies this table's typed class.
            attribute2.FixedValue = "BabyInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NotesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached key column of Notes, a non-null unique Guid.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached baby_id column, the child side of BabyInfoNotes. It cannot be null, and with
        ''' constraints on it must match an existing BabyInfo id.
        ''' </summary>
        Private columnbaby_id As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The property_name, value and date column strings are nullable, and their typed getters
        ''' throw when they are null.
        ''' </summary>
        Private columnproperty_name As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Cached value column. The row property with the same name is value.
        ''' </summary>
        Private columnvalue As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' date_created and change_datetime hold text, not Date values.
        ''' </summary>
        Private columndate_created As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Creates the Notes table with six columns and its primary key.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Notes"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Wraps an existing table's settings without columns. Merge adds the columns and the
        ''' foreign key later.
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
        ''' Binary deserialization constructor. The base restores the data, then InitVars rebinds
        ''' the six column fields.
        ''' </summary>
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
        
        ''' <summary>
        ''' Exposes baby_id, the column the set's foreign key and relation point at.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property property_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproperty_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_createdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_created
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        ''' <summary>
        ''' Row count, mirroring Rows.Count.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer. Out-of-range indexes throw just as Rows does.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As NotesRow
            Get
                Return CType(Me.Rows(index),NotesRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Raised before a change to a Notes row, including changes made by a cascade from
        ''' BabyInfo.
        ''' </summary>
        Public Event NotesRowChanging As NotesRowChangeEventHandler
        
        Public Event NotesRowChanged As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleting As NotesRowChangeEventHandler
        
        Public Event NotesRowDeleted As NotesRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a prepared NotesRow. Its id must be unique and, with constraints on, its baby_id
        ''' must match a BabyInfo row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNotesRow(ByVal row As NotesRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Adds a note linked to a given parent row. The parent must be a BabyInfoRow, not Nothing,
        ''' because its key is read directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNotesRow(ByVal id As System.Guid, ByVal parentBabyInfoRowByBabyInfoNotes As BabyInfoRow, ByVal property_name As String, ByVal value As String, ByVal date_created As String, ByVal change_datetime As String) As NotesRow
            ' The detached row is a NotesRow because of NewRowFromBuilder.
            Dim rowNotesRow As NotesRow = CType(Me.NewRow,NotesRow)
            ' The parent's item 0 is its id column, so baby_id receives the parent's key. Values
            ' in order: id at 0, baby_id at 1, property_name at 2, value at 3, date_created at 4,
            ' change_datetime at 5.
            Dim columnValuesArray() As Object = New Object() {id, parentBabyInfoRowByBabyInfoNotes(0), property_name, value, date_created, change_datetime}
            rowNotesRow.ItemArray = columnValuesArray
            ' The add checks both the Notes primary key and the BabyInfoNotes foreign key.
            Me.Rows.Add(rowNotesRow)
            Return rowNotesRow
        End Function
        
        ''' <summary>
        ''' Finds a note by its id. It returns Nothing when there is no match.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As NotesRow
            ' Rows.Find uses the primary key that InitClass sets on id.
            Return CType(Me.Rows.Find(New Object() {id}),NotesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' Copies the structure and rebinds the six column fields on the copy.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NotesDataTable = CType(MyBase.Clone,NotesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Makes base copies of this table typed Notes tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NotesDataTable
        End Function
        
        ''' <summary>
        ''' Rebinds the six column fields by name. A missing name leaves its field Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnproperty_name = MyBase.Columns("property_name")
            Me.columnvalue = MyBase.Columns("value")
            Me.columndate_created = MyBase.Columns("date_created")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
        End Sub
        
        ''' <summary>
        ''' Defines the six columns in the order AddNotesRow expects, then sets the key and the null
        ''' rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            ' baby_id must stay a Guid to match BabyInfo.id, or the set's foreign key and relation
            ' cannot be built.
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnproperty_name = New Global.System.Data.DataColumn("property_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnproperty_name)
            Me.columnvalue = New Global.System.Data.DataColumn("value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalue)
            Me.columndate_created = New Global.System.Data.DataColumn("date_created", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_created)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            ' Marked as the primary key (last argument True), which FindByid depends on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DsNeedDxReportKey2", New Global.System.Data.DataColumn() {Me.columnid}, true))
            ' id must be set before the row is added.
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            ' A note cannot exist without a baby_id value.
            Me.columnbaby_id.AllowDBNull = false
        End Sub
        
        ''' <summary>
        ''' Returns a detached NotesRow. Set BabyInfoRow or baby_id on it before adding it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNotesRow() As NotesRow
            Return CType(Me.NewRow,NotesRow)
        End Function
        
        ''' <summary>
        ''' Every new row of this table is built as a NotesRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NotesRow(builder)
        End Function
        
        ''' <summary>
        ''' The row type lets the base class build typed NotesRow arrays, which is why GetNotesRows
        ''' can cast its result to NotesRow().
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NotesRow)
        End Function
        
        ''' <summary>
        ''' Base RowChanged handlers run first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.NotesRowChangedEvent) Is Nothing) Then
                RaiseEvent NotesRowChanged(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Base RowChanging handlers run first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.NotesRowChangingEvent) Is Nothing) Then
                RaiseEvent NotesRowChanging(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Base RowDeleted handlers run first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.NotesRowDeletedEvent) Is Nothing) Then
                RaiseEvent NotesRowDeleted(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Base RowDeleting handlers run first, then the typed event.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.NotesRowDeletingEvent) Is Nothing) Then
                RaiseEvent NotesRowDeleting(Me, New NotesRowChangeEvent(CType(e.Row,NotesRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Removes the note. The parent BabyInfo row is not affected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNotesRow(ByVal row As NotesRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Builds this table's XML schema type in the same way as the other tables.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsNeedDxReport = New DsNeedDxReport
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
            ' The fixed type name identifies the Notes typed class.
            attribute2.FixedValue = "NotesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class headerRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning table, cached at construction so the typed properties can reach its column
        ''' objects without a name lookup.
        ''' </summary>
        Private tableheader As headerDataTable
        
        ''' <summary>
        ''' Called only through headerDataTable.NewRowFromBuilder, so the row always starts inside a
        ''' headerDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The cast relies on that table type. A row built for any other table would fail here.
            Me.tableheader = CType(Me.Table,headerDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads and writes ReportName as a String. Check IsReportNameNull first, because a null
        ''' value makes the getter throw.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportName() As String
            Get
                ' The cast fails on DBNull, and the Catch turns that into a StrongTypingException
                ' that names the column.
                Try 
                    ' Looking the column up through the cached table avoids a search by name on
                    ' every read.
                    Return CType(Me(Me.tableheader.ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as the inner exception.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportName' in table 'header' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is written through the row indexer, so the change fires the table's
                ' Changing and Changed events.
                Me(Me.tableheader.ReportNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads and writes the column named "Date" under the property name _Date. Use Is_DateNull
        ''' before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _Date() As String
            Get
                Try 
                    ' The column holds a String, so the value comes back as the stored text with
                    ' no date parsing.
                    Return CType(Me(Me.tableheader.DateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Date' in table 'header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableheader.DateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads and writes FacilityName. The getter throws StrongTypingException when the value is
        ''' null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FacilityName() As String
            Get
                Try 
                    Return CType(Me(Me.tableheader.FacilityNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FacilityName' in table 'header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableheader.FacilityNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reads and writes SortByDisplayName. The getter throws when the value is null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortByDisplayName() As String
            Get
                Try 
                    Return CType(Me(Me.tableheader.SortByDisplayNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortByDisplayName' in table 'header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableheader.SortByDisplayNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when ReportName holds DBNull. Call it before the getter to avoid the
        ''' exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableheader.ReportNameColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in ReportName, after which the ReportName getter throws until a new value
        ''' is set.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportNameNull()
            ' DBNull is the stored null marker that IsNull checks for.
            Me(Me.tableheader.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for the Date column behind the _Date property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_DateNull() As Boolean
            Return Me.IsNull(Me.tableheader.DateColumn)
        End Function
        
        ''' <summary>
        ''' Clears the Date column to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_DateNull()
            Me(Me.tableheader.DateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for FacilityName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFacilityNameNull() As Boolean
            Return Me.IsNull(Me.tableheader.FacilityNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFacilityNameNull()
            Me(Me.tableheader.FacilityNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for SortByDisplayName.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortByDisplayNameNull() As Boolean
            Return Me.IsNull(Me.tableheader.SortByDisplayNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears SortByDisplayName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortByDisplayNameNull()
            Me(Me.tableheader.SortByDisplayNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class criteriaRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning criteria table, cached for column access.
        ''' </summary>
        Private tablecriteria As criteriaDataTable
        
        ''' <summary>
        ''' Built only through criteriaDataTable.NewRowFromBuilder, so the cast below always finds a
        ''' criteriaDataTable.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecriteria = CType(Me.Table,criteriaDataTable)
        End Sub
        
        ''' <summary>
        ''' Reads and writes the single criteriaName column. Call IscriteriaNameNull before reading,
        ''' because a null value makes the getter throw.
        ''' </summary>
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
        
        ''' <summary>
        ''' Returns True when criteriaName holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriteriaNameNull() As Boolean
            Return Me.IsNull(Me.tablecriteria.criteriaNameColumn)
        End Function
        
        ''' <summary>
        ''' Clears criteriaName to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriteriaNameNull()
            Me(Me.tablecriteria.criteriaNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning BabyInfo table, cached so the 43 typed properties can reach their columns
        ''' directly.
        ''' </summary>
        Private tableBabyInfo As BabyInfoDataTable
        
        ''' <summary>
        ''' Built only through BabyInfoDataTable.NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBabyInfo = CType(Me.Table,BabyInfoDataTable)
        End Sub
        
        ''' <summary>
        ''' The key has no null check or Try because the column cannot be null once the row is in
        ''' the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                ' On a new row whose id was never set, this cast fails with a plain
                ' InvalidCastException, not a StrongTypingException.
                Return CType(Me(Me.tableBabyInfo.idColumn),Global.System.Guid)
            End Get
            Set
                ' Changing the key of an added row cascades into the baby_id of its Notes rows.
                Me(Me.tableBabyInfo.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' baby_name can be set only while the row is detached. After that its setter throws,
        ''' because the column is read-only.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                ' Once the row has been added, this assignment throws, because baby_name is
                ' read-only.
                Me(Me.tableBabyInfo.baby_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' birth_date is returned as stored text and is read-only once the row is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_date' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_dateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' medical_id is a writable nullable string. Check Ismedical_idNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property medical_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.medical_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'medical_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.medical_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' computed_data_baby_id cannot be null, so there is no null check or null setter for it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property computed_data_baby_id() As System.Guid
            Get
                ' The cast fails only if the value was never set on a detached row.
                Return CType(Me(Me.tableBabyInfo.computed_data_baby_idColumn),Global.System.Guid)
            End Get
            Set
                ' The column is writable. Only nulls are refused.
                Me(Me.tableBabyInfo.computed_data_baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the stage 1 left test date as a Date. A null value throws, so check
        ''' Isstage1_L_TestDateNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_L_TestDate() As Date
            Get
                Try 
                    ' A stored Date casts directly, and DBNull fails the cast and is rewrapped by
                    ' the Catch.
                    Return CType(Me(Me.tableBabyInfo.stage1_L_TestDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_L_TestDate' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                ' Read-only column: this assignment succeeds only while the row is detached.
                Me(Me.tableBabyInfo.stage1_L_TestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_L_TestType() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage1_L_TestTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_L_TestType' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage1_L_TestTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_L_TestResult() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage1_L_TestResultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_L_TestResult' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage1_L_TestResultColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stage 1 right date, a read-only Date with the same null rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_R_TestDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage1_R_TestDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_R_TestDate' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage1_R_TestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_R_TestType() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage1_R_TestTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_R_TestType' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage1_R_TestTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage1_R_TestResult() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage1_R_TestResultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage1_R_TestResult' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage1_R_TestResultColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stage 2 left date, a read-only Date with the same null rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_L_TestDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_L_TestDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_L_TestDate' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_L_TestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_L_TestType() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_L_TestTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_L_TestType' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_L_TestTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_L_TestResult() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_L_TestResultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_L_TestResult' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_L_TestResultColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stage 2 right date, the last of the four read-only Date columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_R_TestDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_R_TestDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_R_TestDate' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_R_TestDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_R_TestType() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_R_TestTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_R_TestType' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_R_TestTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage2_R_TestResult() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.stage2_R_TestResultColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage2_R_TestResult' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.stage2_R_TestResultColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' birth_facility is read-only after the row is added. Check Isbirth_facilityNull before
        ''' reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_facility() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_facilityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_facility' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                ' Throws if the row is already in the table, because the column is read-only.
                Me(Me.tableBabyInfo.birth_facilityColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Recom_action_desc is read-only after the row is added, and its getter throws on null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Recom_action_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Recom_action_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recom_action_desc' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Recom_action_descColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' confirmed_date is text, read-only after the row is added, and its getter throws on null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property confirmed_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.confirmed_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed_date' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.confirmed_dateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' target_date follows the same rules as confirmed_date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property target_date() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.target_dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'target_date' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.target_dateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' contact_baby_id is a nullable Guid, so unlike id its getter is wrapped to report nulls.
        ''' Check Iscontact_baby_idNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property contact_baby_id() As System.Guid
            Get
                Try 
                    ' A null value here raises StrongTypingException, not a plain
                    ' InvalidCastException.
                    Return CType(Me(Me.tableBabyInfo.contact_baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'contact_baby_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.contact_baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PC_id is a nullable Guid. Check IsPC_idNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_last_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_first_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_ph_number() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_ph_numberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_ph_number' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_ph_numberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_1' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_2' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_line_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_line_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_line_3' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_line_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_city() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_cityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_city' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_cityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_state() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_stateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_state' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_zip() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_zipColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_zip' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_zipColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PC_language() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.PC_languageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PC_language' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.PC_languageColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Age_in_weeks comes back as an Integer. Reading it while null throws, so check
        ''' IsAge_in_weeksNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age_in_weeks() As Integer
            Get
                Try 
                    ' A stored Integer casts directly, and DBNull fails the cast and is rewrapped.
                    Return CType(Me(Me.tableBabyInfo.Age_in_weeksColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age_in_weeks' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Age_in_weeksColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Physician_id is a nullable Guid. Check IsPhysician_idNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_id' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Physician_last_name is a writable nullable string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_last_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Physician_first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Physician_first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Physician_first_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Physician_first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.birth_facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_facility_name' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.birth_facility_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' nursery is a writable nullable string, and its getter throws when it is null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.nurseryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.nurseryColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' baby_tracking_status is a writable nullable string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_tracking_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.baby_tracking_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_tracking_status' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.baby_tracking_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' HeadResultIn is a writable nullable string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeadResultIn() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.HeadResultInColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadResultIn' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.HeadResultInColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' HeadResultOut is a writable nullable string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeadResultOut() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.HeadResultOutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeadResultOut' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.HeadResultOutColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Recom_action_status is a writable nullable string, unlike the read-only
        ''' Recom_action_desc.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Recom_action_status() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyInfo.Recom_action_statusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Recom_action_status' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.Recom_action_statusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when baby_name holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.baby_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears baby_name. Because the column is read-only, this works only before the row is
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_nameNull()
            Me(Me.tableBabyInfo.baby_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for the birth_date text.
        ''' </summary>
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
        
        ''' <summary>
        ''' Null check for the stage 1 left date. Call it before the Date getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestDateColumn)
        End Function
        
        ''' <summary>
        ''' Clears the stage 1 left date. The column is read-only, so this works only while the row
        ''' is detached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestDateNull()
            Me(Me.tableBabyInfo.stage1_L_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestTypeNull()
            Me(Me.tableBabyInfo.stage1_L_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_L_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_L_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_L_TestResultNull()
            Me(Me.tableBabyInfo.stage1_L_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestDateNull()
            Me(Me.tableBabyInfo.stage1_R_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestTypeNull()
            Me(Me.tableBabyInfo.stage1_R_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage1_R_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage1_R_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage1_R_TestResultNull()
            Me(Me.tableBabyInfo.stage1_R_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestDateNull()
            Me(Me.tableBabyInfo.stage2_L_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestTypeNull()
            Me(Me.tableBabyInfo.stage2_L_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_L_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_L_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_L_TestResultNull()
            Me(Me.tableBabyInfo.stage2_L_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestDateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestDateNull()
            Me(Me.tableBabyInfo.stage2_R_TestDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestTypeNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestTypeNull()
            Me(Me.tableBabyInfo.stage2_R_TestTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage2_R_TestResultNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.stage2_R_TestResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage2_R_TestResultNull()
            Me(Me.tableBabyInfo.stage2_R_TestResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for birth_facility.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_facilityNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_facilityColumn)
        End Function
        
        ''' <summary>
        ''' Clears birth_facility, which is allowed only while the row is detached.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_facilityNull()
            Me(Me.tableBabyInfo.birth_facilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRecom_action_descNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Recom_action_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecom_action_descNull()
            Me(Me.tableBabyInfo.Recom_action_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconfirmed_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.confirmed_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconfirmed_dateNull()
            Me(Me.tableBabyInfo.confirmed_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istarget_dateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.target_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settarget_dateNull()
            Me(Me.tableBabyInfo.target_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for the nullable contact_baby_id Guid.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscontact_baby_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.contact_baby_idColumn)
        End Function
        
        ''' <summary>
        ''' Clears contact_baby_id to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcontact_baby_idNull()
            Me(Me.tableBabyInfo.contact_baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_idNull()
            Me(Me.tableBabyInfo.PC_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_last_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_last_nameNull()
            Me(Me.tableBabyInfo.PC_last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_first_nameNull()
            Me(Me.tableBabyInfo.PC_first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_ph_numberNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_ph_numberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_ph_numberNull()
            Me(Me.tableBabyInfo.PC_ph_numberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_1Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_1Null()
            Me(Me.tableBabyInfo.PC_line_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_2Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_2Null()
            Me(Me.tableBabyInfo.PC_line_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_line_3Null() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_line_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_line_3Null()
            Me(Me.tableBabyInfo.PC_line_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_cityNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_cityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_cityNull()
            Me(Me.tableBabyInfo.PC_cityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_stateNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_stateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_stateNull()
            Me(Me.tableBabyInfo.PC_stateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_zipNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_zipColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_zipNull()
            Me(Me.tableBabyInfo.PC_zipColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPC_languageNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.PC_languageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPC_languageNull()
            Me(Me.tableBabyInfo.PC_languageColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for Age_in_weeks. Call it before the Integer getter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge_in_weeksNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Age_in_weeksColumn)
        End Function
        
        ''' <summary>
        ''' Clears Age_in_weeks to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge_in_weeksNull()
            Me(Me.tableBabyInfo.Age_in_weeksColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_idNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_idNull()
            Me(Me.tableBabyInfo.Physician_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_last_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_last_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_last_nameNull()
            Me(Me.tableBabyInfo.Physician_last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPhysician_first_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Physician_first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPhysician_first_nameNull()
            Me(Me.tableBabyInfo.Physician_first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_facility_nameNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.birth_facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_facility_nameNull()
            Me(Me.tableBabyInfo.birth_facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnurseryNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.nurseryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnurseryNull()
            Me(Me.tableBabyInfo.nurseryColumn) = Global.System.Convert.DBNull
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
        Public Function IsRecom_action_statusNull() As Boolean
            Return Me.IsNull(Me.tableBabyInfo.Recom_action_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRecom_action_statusNull()
            Me(Me.tableBabyInfo.Recom_action_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Returns this row's notes, meaning the Notes rows whose baby_id equals this row's id. The
        ''' array is empty when there are none.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetNotesRows() As NotesRow()
            ' The relation is found by name on the table. The cast to NotesRow() works because the
            ' Notes table reports NotesRow through GetRowType.
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("BabyInfoNotes")),NotesRow())
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NotesRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' The owning Notes table, cached for column access.
        ''' </summary>
        Private tableNotes As NotesDataTable
        
        ''' <summary>
        ''' Built only through NotesDataTable.NewRowFromBuilder.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableNotes = CType(Me.Table,NotesDataTable)
        End Sub
        
        ''' <summary>
        ''' The note's key, with no null check because the column cannot be null once the row is
        ''' added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                ' Fails with a plain InvalidCastException only if id was never set on a detached
                ' row.
                Return CType(Me(Me.tableNotes.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableNotes.idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The parent key stored in this note. It cannot be null, so there is no null check or null
        ''' setter.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                ' Returns the raw foreign key. BabyInfoRow below returns the parent row itself.
                Return CType(Me(Me.tableNotes.baby_idColumn),Global.System.Guid)
            End Get
            Set
                ' Setting a value with no matching BabyInfo id is rejected while constraints are
                ' enforced and the row is in the table.
                Me(Me.tableNotes.baby_idColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string. Check Isproperty_nameNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property property_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotes.property_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'property_name' in table 'Notes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotes.property_nameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string column named "value". Inside the setter, value refers to the incoming
        ''' argument.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property value() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotes.valueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'value' in table 'Notes' is DBNull.", e)
                End Try
            End Get
            Set
                ' The Set argument is assigned to the value column.
                Me(Me.tableNotes.valueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Creation date stored as text. Check Isdate_createdNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_created() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotes.date_createdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_created' in table 'Notes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotes.date_createdColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Change timestamp stored as text. Check Ischange_datetimeNull before reading.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As String
            Get
                Try 
                    Return CType(Me(Me.tableNotes.change_datetimeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Notes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNotes.change_datetimeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Navigates to the parent BabyInfo row through the BabyInfoNotes relation, found by name
        ''' at each access.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BabyInfoRow() As BabyInfoRow
            Get
                ' Returns Nothing when no BabyInfo row has an id equal to this note's baby_id.
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("BabyInfoNotes")),BabyInfoRow)
            End Get
            Set
                ' Assigning a parent copies its id into baby_id, so the note moves to that parent.
                Me.SetParentRow(value, Me.Table.ParentRelations("BabyInfoNotes"))
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when property_name holds DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isproperty_nameNull() As Boolean
            Return Me.IsNull(Me.tableNotes.property_nameColumn)
        End Function
        
        ''' <summary>
        ''' Clears property_name to DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setproperty_nameNull()
            Me(Me.tableNotes.property_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for the value column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvalueNull() As Boolean
            Return Me.IsNull(Me.tableNotes.valueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvalueNull()
            Me(Me.tableNotes.valueColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for date_created.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_createdNull() As Boolean
            Return Me.IsNull(Me.tableNotes.date_createdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_createdNull()
            Me(Me.tableNotes.date_createdColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Null check for change_datetime.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableNotes.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableNotes.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class headerRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The header row the event concerns. It is set once in the constructor and never changed.
        ''' </summary>
        Private eventRow As headerRow
        
        ''' <summary>
        ''' What happened to the row, such as Add, Change or Delete, taken from the base event.
        ''' </summary>
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Carries the typed row and its action into the header table's typed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As headerRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        ''' <summary>
        ''' The typed row, so handlers do not need to cast.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As headerRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action, passed through unchanged from the base event arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class criteriaRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The criteria row the event concerns.
        ''' </summary>
        Private eventRow As criteriaRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Carries the typed row and its action into the criteria table's typed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As criteriaRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As criteriaRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BabyInfoRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The BabyInfo row the event concerns. On cascade-triggered Notes events, that row is
        ''' reported separately by the Notes table.
        ''' </summary>
        Private eventRow As BabyInfoRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Carries the typed row and its action into the BabyInfo table's typed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BabyInfoRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BabyInfoRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class NotesRowChangeEvent
        Inherits Global.System.EventArgs
        
        ''' <summary>
        ''' The Notes row the event concerns.
        ''' </summary>
        Private eventRow As NotesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        ''' <summary>
        ''' Carries the typed row and its action into the Notes table's typed events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As NotesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As NotesRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        ''' <summary>
        ''' The action, passed through unchanged from the base event arguments.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
