Option Strict Off
Option Explicit On

Namespace DataAccess
    
    '''<summary>
    '''Represents a strongly typed in-memory cache of data.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
     Global.System.Xml.Serialization.XmlRootAttribute("DsImportBatch"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DsImportBatch
        Inherits BaseDataSet
        
        Private tableImport_Batch As Import_BatchDataTable
        
        Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.BeginInit
            Me.InitClass
            Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context, false)
            If (Me.IsBinarySerialized(info, context) = true) Then
                Me.InitVars(false)
                Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
                AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
                AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
                Return
            End If
            Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
            If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
                Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
                ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
                If (Not (ds.Tables("Import_Batch")) Is Nothing) Then
                    MyBase.Tables.Add(New Import_BatchDataTable(ds.Tables("Import_Batch")))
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
                Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            End If
            Me.GetSerializationData(info, context)
            Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false),  _
         Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
        Public ReadOnly Property Import_Batch() As Import_BatchDataTable
            Get
                Return Me.tableImport_Batch
            End Get
        End Property
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub InitializeDerivedDataSet()
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataSet
            Dim cln As DsImportBatch = CType(MyBase.Clone,DsImportBatch)
            cln.InitVars
            cln.SchemaSerializationMode = Me.SchemaSerializationMode
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeTables() As Boolean
            Return false
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function ShouldSerializeRelations() As Boolean
            Return false
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
            If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
                Me.Reset
                Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
                ds.ReadXml(reader)
                If (Not (ds.Tables("Import_Batch")) Is Nothing) Then
                    MyBase.Tables.Add(New Import_BatchDataTable(ds.Tables("Import_Batch")))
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
                Me.ReadXml(reader)
                Me.InitVars
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
            Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
            stream.Position = 0
            Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars()
            Me.InitVars(true)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Overloads Sub InitVars(ByVal initTable As Boolean)
            Me.tableImport_Batch = CType(MyBase.Tables("Import_Batch"),Import_BatchDataTable)
            If (initTable = true) Then
                If (Not (Me.tableImport_Batch) Is Nothing) Then
                    Me.tableImport_Batch.InitVars
                End If
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.DataSetName = "DsImportBatch"
            Me.Prefix = ""
            Me.Namespace = "http://www.tempuri.org/DsImportBatch.xsd"
            Me.EnforceConstraints = true
            Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
            Me.tableImport_Batch = New Import_BatchDataTable()
            MyBase.Tables.Add(Me.tableImport_Batch)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Function ShouldSerializeImport_Batch() As Boolean
            Return false
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
            If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
                Me.InitVars
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim ds As DsImportBatch = New DsImportBatch()
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = ds.Namespace
            sequence.Items.Add(any1)
            type.Particle = sequence
            Return type
        End Function
        
        Public Delegate Sub Import_BatchRowChangeEventHandler(ByVal sender As Object, ByVal e As Import_BatchRowChangeEvent)
        
        '''<summary>
        '''Represents the strongly named DataTable class.
        '''</summary>
        <Global.System.Serializable(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
        Public Class Import_BatchDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            Private columnid As Global.System.Data.DataColumn
            
            Private columnfacility_id As Global.System.Data.DataColumn
            
            Private columndata_source_id As Global.System.Data.DataColumn
            
            Private columnstart_datetime As Global.System.Data.DataColumn
            
            Private columnstop_datetime As Global.System.Data.DataColumn
            
            Private columnerror_count As Global.System.Data.DataColumn
            
            Private columnwarning_count As Global.System.Data.DataColumn
            
            Private columnbatch_status As Global.System.Data.DataColumn
            
            Private columnuses_merge_level As Global.System.Data.DataColumn
            
            Private columndata_source As Global.System.Data.DataColumn
            
            Private columnpending_rows As Global.System.Data.DataColumn
            
            Private columnsource_file As Global.System.Data.DataColumn
            
            Private columnassociation_method As Global.System.Data.DataColumn
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "Import_Batch"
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
            Public ReadOnly Property facility_idColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnfacility_id
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property data_source_idColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columndata_source_id
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property start_datetimeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnstart_datetime
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property stop_datetimeColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnstop_datetime
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property error_countColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnerror_count
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property warning_countColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnwarning_count
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property batch_statusColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnbatch_status
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property uses_merge_levelColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnuses_merge_level
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property data_sourceColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columndata_source
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property pending_rowsColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnpending_rows
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property source_fileColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnsource_file
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property association_methodColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnassociation_method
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
            Public Default ReadOnly Property Item(ByVal index As Integer) As Import_BatchRow
                Get
                    Return CType(Me.Rows(index),Import_BatchRow)
                End Get
            End Property
            
            Public Event Import_BatchRowChanging As Import_BatchRowChangeEventHandler
            
            Public Event Import_BatchRowChanged As Import_BatchRowChangeEventHandler
            
            Public Event Import_BatchRowDeleting As Import_BatchRowChangeEventHandler
            
            Public Event Import_BatchRowDeleted As Import_BatchRowChangeEventHandler
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddImport_BatchRow(ByVal row As Import_BatchRow)
                Me.Rows.Add(row)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddImport_BatchRow( _
                        ByVal id As System.Guid,  _
                        ByVal facility_id As System.Guid,  _
                        ByVal data_source_id As Integer,  _
                        ByVal start_datetime As Date,  _
                        ByVal stop_datetime As Date,  _
                        ByVal error_count As Integer,  _
                        ByVal warning_count As Integer,  _
                        ByVal batch_status As Byte,  _
                        ByVal uses_merge_level As Integer,  _
                        ByVal data_source As String,  _
                        ByVal pending_rows As Integer,  _
                        ByVal source_file As String,  _
                        ByVal association_method As Byte) As Import_BatchRow
                Dim rowImport_BatchRow As Import_BatchRow = CType(Me.NewRow,Import_BatchRow)
                Dim columnValuesArray() As Object = New Object() {id, facility_id, data_source_id, start_datetime, stop_datetime, error_count, warning_count, batch_status, uses_merge_level, data_source, pending_rows, source_file, association_method}
                rowImport_BatchRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowImport_BatchRow)
                Return rowImport_BatchRow
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function FindByid(ByVal id As System.Guid) As Import_BatchRow
                Return CType(Me.Rows.Find(New Object() {id}),Import_BatchRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As Import_BatchDataTable = CType(MyBase.Clone,Import_BatchDataTable)
                cln.InitVars
                Return cln
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New Import_BatchDataTable()
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub InitVars()
                Me.columnid = MyBase.Columns("id")
                Me.columnfacility_id = MyBase.Columns("facility_id")
                Me.columndata_source_id = MyBase.Columns("data_source_id")
                Me.columnstart_datetime = MyBase.Columns("start_datetime")
                Me.columnstop_datetime = MyBase.Columns("stop_datetime")
                Me.columnerror_count = MyBase.Columns("error_count")
                Me.columnwarning_count = MyBase.Columns("warning_count")
                Me.columnbatch_status = MyBase.Columns("batch_status")
                Me.columnuses_merge_level = MyBase.Columns("uses_merge_level")
                Me.columndata_source = MyBase.Columns("data_source")
                Me.columnpending_rows = MyBase.Columns("pending_rows")
                Me.columnsource_file = MyBase.Columns("source_file")
                Me.columnassociation_method = MyBase.Columns("association_method")
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnid)
                Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnfacility_id)
                Me.columndata_source_id = New Global.System.Data.DataColumn("data_source_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columndata_source_id)
                Me.columnstart_datetime = New Global.System.Data.DataColumn("start_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnstart_datetime)
                Me.columnstop_datetime = New Global.System.Data.DataColumn("stop_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnstop_datetime)
                Me.columnerror_count = New Global.System.Data.DataColumn("error_count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnerror_count)
                Me.columnwarning_count = New Global.System.Data.DataColumn("warning_count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnwarning_count)
                Me.columnbatch_status = New Global.System.Data.DataColumn("batch_status", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnbatch_status)
                Me.columnuses_merge_level = New Global.System.Data.DataColumn("uses_merge_level", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnuses_merge_level)
                Me.columndata_source = New Global.System.Data.DataColumn("data_source", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columndata_source)
                Me.columnpending_rows = New Global.System.Data.DataColumn("pending_rows", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnpending_rows)
                Me.columnsource_file = New Global.System.Data.DataColumn("source_file", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnsource_file)
                Me.columnassociation_method = New Global.System.Data.DataColumn("association_method", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnassociation_method)
                Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
                Me.columnid.AllowDBNull = false
                Me.columnid.Unique = true
                Me.columnfacility_id.AllowDBNull = false
                Me.columndata_source_id.AllowDBNull = false
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewImport_BatchRow() As Import_BatchRow
                Return CType(Me.NewRow,Import_BatchRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New Import_BatchRow(builder)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(Import_BatchRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.Import_BatchRowChangedEvent) Is Nothing) Then
                    RaiseEvent Import_BatchRowChanged(Me, New Import_BatchRowChangeEvent(CType(e.Row,Import_BatchRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.Import_BatchRowChangingEvent) Is Nothing) Then
                    RaiseEvent Import_BatchRowChanging(Me, New Import_BatchRowChangeEvent(CType(e.Row,Import_BatchRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.Import_BatchRowDeletedEvent) Is Nothing) Then
                    RaiseEvent Import_BatchRowDeleted(Me, New Import_BatchRowChangeEvent(CType(e.Row,Import_BatchRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.Import_BatchRowDeletingEvent) Is Nothing) Then
                    RaiseEvent Import_BatchRowDeleting(Me, New Import_BatchRowChangeEvent(CType(e.Row,Import_BatchRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveImport_BatchRow(ByVal row As Import_BatchRow)
                Me.Rows.Remove(row)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
                Dim ds As DsImportBatch = New DsImportBatch()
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
                attribute2.FixedValue = "Import_BatchDataTable"
                type.Attributes.Add(attribute2)
                type.Particle = sequence
                Return type
            End Function
        End Class
        
        '''<summary>
        '''Represents strongly named DataRow class.
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class Import_BatchRow
            Inherits Global.System.Data.DataRow
            
            Private tableImport_Batch As Import_BatchDataTable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
                MyBase.New(rb)
                Me.tableImport_Batch = CType(Me.Table,Import_BatchDataTable)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property id() As System.Guid
                Get
                    Dim obj As Global.System.Object = Me(Me.tableImport_Batch.idColumn)
                    If (obj Is Nothing) Then
                        Return CType(Nothing,Global.System.Guid)
                    Else
                        Return CType(obj,Global.System.Guid)
                    End If
                End Get
                Set
                    Me(Me.tableImport_Batch.idColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property facility_id() As System.Guid
                Get
                    Dim obj As Global.System.Object = Me(Me.tableImport_Batch.facility_idColumn)
                    If (obj Is Nothing) Then
                        Return CType(Nothing,Global.System.Guid)
                    Else
                        Return CType(obj,Global.System.Guid)
                    End If
                End Get
                Set
                    Me(Me.tableImport_Batch.facility_idColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property data_source_id() As Integer
                Get
                    Return CType(Me(Me.tableImport_Batch.data_source_idColumn),Integer)
                End Get
                Set
                    Me(Me.tableImport_Batch.data_source_idColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property start_datetime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.start_datetimeColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'start_datetime' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.start_datetimeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property stop_datetime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.stop_datetimeColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'stop_datetime' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.stop_datetimeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property error_count() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.error_countColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'error_count' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.error_countColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property warning_count() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.warning_countColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'warning_count' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.warning_countColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property batch_status() As Byte
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.batch_statusColumn),Byte)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'batch_status' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.batch_statusColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property uses_merge_level() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.uses_merge_levelColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'uses_merge_level' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.uses_merge_levelColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property data_source() As String
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.data_sourceColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'data_source' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.data_sourceColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property pending_rows() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.pending_rowsColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'pending_rows' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.pending_rowsColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property source_file() As String
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.source_fileColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'source_file' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.source_fileColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Property association_method() As Byte
                Get
                    Try 
                        Return CType(Me(Me.tableImport_Batch.association_methodColumn),Byte)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'association_method' in table 'Import_Batch' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableImport_Batch.association_methodColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isstart_datetimeNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.start_datetimeColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setstart_datetimeNull()
                Me(Me.tableImport_Batch.start_datetimeColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isstop_datetimeNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.stop_datetimeColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setstop_datetimeNull()
                Me(Me.tableImport_Batch.stop_datetimeColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Iserror_countNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.error_countColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Seterror_countNull()
                Me(Me.tableImport_Batch.error_countColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Iswarning_countNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.warning_countColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setwarning_countNull()
                Me(Me.tableImport_Batch.warning_countColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isbatch_statusNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.batch_statusColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setbatch_statusNull()
                Me(Me.tableImport_Batch.batch_statusColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isuses_merge_levelNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.uses_merge_levelColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setuses_merge_levelNull()
                Me(Me.tableImport_Batch.uses_merge_levelColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isdata_sourceNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.data_sourceColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setdata_sourceNull()
                Me(Me.tableImport_Batch.data_sourceColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Ispending_rowsNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.pending_rowsColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setpending_rowsNull()
                Me(Me.tableImport_Batch.pending_rowsColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Issource_fileNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.source_fileColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setsource_fileNull()
                Me(Me.tableImport_Batch.source_fileColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function Isassociation_methodNull() As Boolean
                Return Me.IsNull(Me.tableImport_Batch.association_methodColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub Setassociation_methodNull()
                Me(Me.tableImport_Batch.association_methodColumn) = Global.System.Convert.DBNull
            End Sub
        End Class
        
        '''<summary>
        '''Row event argument class
        '''</summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Class Import_BatchRowChangeEvent
            Inherits Global.System.EventArgs
            
            Private eventRow As Import_BatchRow
            
            Private eventAction As Global.System.Data.DataRowAction
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New(ByVal row As Import_BatchRow, ByVal action As Global.System.Data.DataRowAction)
                MyBase.New
                Me.eventRow = row
                Me.eventAction = action
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Row() As Import_BatchRow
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
    End Class
End Namespace
