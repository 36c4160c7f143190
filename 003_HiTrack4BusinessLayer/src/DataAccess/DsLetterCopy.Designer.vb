Option Strict Off
Option Explicit On

Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(true), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("DsLetterCopy"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Public Class DsLetterCopy
    Inherits BaseDataSet

    Private tableLetter_Copy As Letter_CopyDataTable

    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        If (Me.IsBinarySerialized(info, context) = True) Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)), String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Letter_Copy")) Is Nothing) Then
                MyBase.Tables.Add(New Letter_CopyDataTable(ds.Tables("Letter_Copy")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.Browsable(False), _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public ReadOnly Property Letter_Copy() As Letter_CopyDataTable
        Get
            Return Me.tableLetter_Copy
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.BrowsableAttribute(True), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsLetterCopy = CType(MyBase.Clone, DsLetterCopy)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset()
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Letter_Copy")) Is Nothing) Then
                MyBase.Tables.Add(New Letter_CopyDataTable(ds.Tables("Letter_Copy")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableLetter_Copy = CType(MyBase.Tables("Letter_Copy"), Letter_CopyDataTable)
        If (initTable = True) Then
            If (Not (Me.tableLetter_Copy) Is Nothing) Then
                Me.tableLetter_Copy.InitVars()
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "DsLetterCopy"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsLetterCopy.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableLetter_Copy = New Letter_CopyDataTable()
        MyBase.Tables.Add(Me.tableLetter_Copy)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeLetter_Copy() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsLetterCopy = New DsLetterCopy()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    Public Delegate Sub Letter_CopyRowChangeEventHandler(ByVal sender As Object, ByVal e As Letter_CopyRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     Global.System.Serializable(), _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class Letter_CopyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnLetter_Copy_id As Global.System.Data.DataColumn

        Private columnLetter_Copy_letter_id As Global.System.Data.DataColumn

        Private columnLetter_Copy_contact_id As Global.System.Data.DataColumn

        Private columnLetter_Copy_baby_id As Global.System.Data.DataColumn

        Private columnLetter_Copy_language_code As Global.System.Data.DataColumn

        Private columnLetter_Copy_generated_on As Global.System.Data.DataColumn

        Private columnLetter_Copy_printed_on As Global.System.Data.DataColumn

        Private columnLetter_Copy_sent_on As Global.System.Data.DataColumn

        Private columnLetter_Copy_change_datetime As Global.System.Data.DataColumn

        Private columnLetter_Copy_change_user_id As Global.System.Data.DataColumn

        Private columnLetter_Copy_archive_file As Global.System.Data.DataColumn

        Private columnLetter_Copy_in_queue As Global.System.Data.DataColumn

        Private columnfacility_id As Global.System.Data.DataColumn

        Private columnmanual_request As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Letter_Copy"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New()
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_letter_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_letter_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_contact_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_contact_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_baby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_language_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_language_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_generated_onColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_generated_on
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_printed_onColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_printed_on
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_sent_onColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_sent_on
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_change_datetime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_change_user_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_archive_fileColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_archive_file
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Letter_Copy_in_queueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLetter_Copy_in_queue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property facility_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property manual_requestColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmanual_request
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Letter_CopyRow
            Get
                Return CType(Me.Rows(index), Letter_CopyRow)
            End Get
        End Property

        Public Event Letter_CopyRowChanging As Letter_CopyRowChangeEventHandler

        Public Event Letter_CopyRowChanged As Letter_CopyRowChangeEventHandler

        Public Event Letter_CopyRowDeleting As Letter_CopyRowChangeEventHandler

        Public Event Letter_CopyRowDeleted As Letter_CopyRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddLetter_CopyRow(ByVal row As Letter_CopyRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddLetter_CopyRow(ByVal Letter_Copy_id As System.Guid, ByVal Letter_Copy_letter_id As System.Guid, ByVal Letter_Copy_contact_id As System.Guid, ByVal Letter_Copy_baby_id As System.Guid, ByVal Letter_Copy_language_code As System.Guid, ByVal Letter_Copy_generated_on As Date, ByVal Letter_Copy_printed_on As Date, ByVal Letter_Copy_sent_on As Date, ByVal Letter_Copy_change_datetime As Date, ByVal Letter_Copy_change_user_id As String, ByVal Letter_Copy_archive_file As String, ByVal Letter_Copy_in_queue As String, ByVal facility_id As System.Guid, ByVal manual_request As String) As Letter_CopyRow
            Dim rowLetter_CopyRow As Letter_CopyRow = CType(Me.NewRow, Letter_CopyRow)
            Dim columnValuesArray() As Object = New Object() {Letter_Copy_id, Letter_Copy_letter_id, Letter_Copy_contact_id, Letter_Copy_baby_id, Letter_Copy_language_code, Letter_Copy_generated_on, Letter_Copy_printed_on, Letter_Copy_sent_on, Letter_Copy_change_datetime, Letter_Copy_change_user_id, Letter_Copy_archive_file, Letter_Copy_in_queue, facility_id, manual_request}
            rowLetter_CopyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLetter_CopyRow)
            Return rowLetter_CopyRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByLetter_Copy_id(ByVal Letter_Copy_id As System.Guid) As Letter_CopyRow
            Return CType(Me.Rows.Find(New Object() {Letter_Copy_id}), Letter_CopyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Letter_CopyDataTable = CType(MyBase.Clone, Letter_CopyDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Letter_CopyDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnLetter_Copy_id = MyBase.Columns("Letter_Copy_id")
            Me.columnLetter_Copy_letter_id = MyBase.Columns("Letter_Copy_letter_id")
            Me.columnLetter_Copy_contact_id = MyBase.Columns("Letter_Copy_contact_id")
            Me.columnLetter_Copy_baby_id = MyBase.Columns("Letter_Copy_baby_id")
            Me.columnLetter_Copy_language_code = MyBase.Columns("Letter_Copy_language_code")
            Me.columnLetter_Copy_generated_on = MyBase.Columns("Letter_Copy_generated_on")
            Me.columnLetter_Copy_printed_on = MyBase.Columns("Letter_Copy_printed_on")
            Me.columnLetter_Copy_sent_on = MyBase.Columns("Letter_Copy_sent_on")
            Me.columnLetter_Copy_change_datetime = MyBase.Columns("Letter_Copy_change_datetime")
            Me.columnLetter_Copy_change_user_id = MyBase.Columns("Letter_Copy_change_user_id")
            Me.columnLetter_Copy_archive_file = MyBase.Columns("Letter_Copy_archive_file")
            Me.columnLetter_Copy_in_queue = MyBase.Columns("Letter_Copy_in_queue")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnmanual_request = MyBase.Columns("manual_request")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnLetter_Copy_id = New Global.System.Data.DataColumn("Letter_Copy_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_id)
            Me.columnLetter_Copy_letter_id = New Global.System.Data.DataColumn("Letter_Copy_letter_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_letter_id)
            Me.columnLetter_Copy_contact_id = New Global.System.Data.DataColumn("Letter_Copy_contact_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_contact_id)
            Me.columnLetter_Copy_baby_id = New Global.System.Data.DataColumn("Letter_Copy_baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_baby_id)
            Me.columnLetter_Copy_language_code = New Global.System.Data.DataColumn("Letter_Copy_language_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_language_code)
            Me.columnLetter_Copy_generated_on = New Global.System.Data.DataColumn("Letter_Copy_generated_on", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_generated_on)
            Me.columnLetter_Copy_printed_on = New Global.System.Data.DataColumn("Letter_Copy_printed_on", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_printed_on)
            Me.columnLetter_Copy_sent_on = New Global.System.Data.DataColumn("Letter_Copy_sent_on", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_sent_on)
            Me.columnLetter_Copy_change_datetime = New Global.System.Data.DataColumn("Letter_Copy_change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_change_datetime)
            Me.columnLetter_Copy_change_user_id = New Global.System.Data.DataColumn("Letter_Copy_change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_change_user_id)
            Me.columnLetter_Copy_archive_file = New Global.System.Data.DataColumn("Letter_Copy_archive_file", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_archive_file)
            Me.columnLetter_Copy_in_queue = New Global.System.Data.DataColumn("Letter_Copy_in_queue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLetter_Copy_in_queue)
            Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_id)
            Me.columnmanual_request = New Global.System.Data.DataColumn("manual_request", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmanual_request)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnLetter_Copy_id}, True))
            Me.columnLetter_Copy_id.AllowDBNull = False
            Me.columnLetter_Copy_id.Unique = True
            Me.columnLetter_Copy_letter_id.AllowDBNull = False
            Me.columnLetter_Copy_baby_id.AllowDBNull = False
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewLetter_CopyRow() As Letter_CopyRow
            Return CType(Me.NewRow, Letter_CopyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Letter_CopyRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Letter_CopyRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Letter_CopyRowChangedEvent) Is Nothing) Then
                RaiseEvent Letter_CopyRowChanged(Me, New Letter_CopyRowChangeEvent(CType(e.Row, Letter_CopyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Letter_CopyRowChangingEvent) Is Nothing) Then
                RaiseEvent Letter_CopyRowChanging(Me, New Letter_CopyRowChangeEvent(CType(e.Row, Letter_CopyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Letter_CopyRowDeletedEvent) Is Nothing) Then
                RaiseEvent Letter_CopyRowDeleted(Me, New Letter_CopyRowChangeEvent(CType(e.Row, Letter_CopyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Letter_CopyRowDeletingEvent) Is Nothing) Then
                RaiseEvent Letter_CopyRowDeleting(Me, New Letter_CopyRowChangeEvent(CType(e.Row, Letter_CopyRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemoveLetter_CopyRow(ByVal row As Letter_CopyRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsLetterCopy = New DsLetterCopy()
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
            attribute2.FixedValue = "Letter_CopyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class Letter_CopyRow
        Inherits Global.System.Data.DataRow

        Private tableLetter_Copy As Letter_CopyDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableLetter_Copy = CType(Me.Table, Letter_CopyDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_id() As System.Guid
            Get
                Return CType(Me(Me.tableLetter_Copy.Letter_Copy_idColumn), System.Guid)
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.Letter_Copy_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_letter_id() As System.Guid
            Get
                Return CType(Me(Me.tableLetter_Copy.Letter_Copy_letter_idColumn), System.Guid)
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.Letter_Copy_letter_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_contact_id() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_contact_idColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_contact_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.Letter_Copy_contact_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableLetter_Copy.Letter_Copy_baby_idColumn), System.Guid)
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.Letter_Copy_baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_language_code() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_language_codeColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_language_code' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.Letter_Copy_language_codeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_generated_on() As Date
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_generated_onColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_generated_on' in table 'Letter_Copy' is DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableLetter_Copy.Letter_Copy_generated_onColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_printed_on() As Date
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_printed_onColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_printed_on' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableLetter_Copy.Letter_Copy_printed_onColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_sent_on() As Date
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_sent_onColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_sent_on' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableLetter_Copy.Letter_Copy_sent_onColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_change_datetime() As Date
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_change_datetimeColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_change_datetime' in table 'Letter_Copy' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableLetter_Copy.Letter_Copy_change_datetimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_change_user_id() As String
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_change_user_idColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_change_user_id' in table 'Letter_Copy' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetter_Copy.Letter_Copy_change_user_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_archive_file() As String
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_archive_fileColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_archive_file' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetter_Copy.Letter_Copy_archive_fileColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Letter_Copy_in_queue() As String
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.Letter_Copy_in_queueColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Letter_Copy_in_queue' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetter_Copy.Letter_Copy_in_queueColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property facility_id() As System.Guid
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.facility_idColumn), System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_id' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableLetter_Copy.facility_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property manual_request() As String
            Get
                Try
                    Return CType(Me(Me.tableLetter_Copy.manual_requestColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'manual_request' in table 'Letter_Copy' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableLetter_Copy.manual_requestColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_contact_idNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_contact_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_contact_idNull()
            Me(Me.tableLetter_Copy.Letter_Copy_contact_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_language_codeNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_language_codeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_language_codeNull()
            Me(Me.tableLetter_Copy.Letter_Copy_language_codeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_generated_onNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_generated_onColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_generated_onNull()
            Me(Me.tableLetter_Copy.Letter_Copy_generated_onColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_printed_onNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_printed_onColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_printed_onNull()
            Me(Me.tableLetter_Copy.Letter_Copy_printed_onColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_sent_onNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_sent_onColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_sent_onNull()
            Me(Me.tableLetter_Copy.Letter_Copy_sent_onColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_change_datetimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_change_datetimeNull()
            Me(Me.tableLetter_Copy.Letter_Copy_change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_change_user_idNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_change_user_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_change_user_idNull()
            Me(Me.tableLetter_Copy.Letter_Copy_change_user_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_archive_fileNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_archive_fileColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_archive_fileNull()
            Me(Me.tableLetter_Copy.Letter_Copy_archive_fileColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLetter_Copy_in_queueNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.Letter_Copy_in_queueColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLetter_Copy_in_queueNull()
            Me(Me.tableLetter_Copy.Letter_Copy_in_queueColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Isfacility_idNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.facility_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setfacility_idNull()
            Me(Me.tableLetter_Copy.facility_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function Ismanual_requestNull() As Boolean
            Return Me.IsNull(Me.tableLetter_Copy.manual_requestColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub Setmanual_requestNull()
            Me(Me.tableLetter_Copy.manual_requestColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class Letter_CopyRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Letter_CopyRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New(ByVal row As Letter_CopyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Row() As Letter_CopyRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
