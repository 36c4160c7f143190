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
 Global.System.Xml.Serialization.XmlRootAttribute("DsEventTestFreq"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsEventTestFreq
    Inherits BaseDataSet
    
    Private tableprocEventListForBabyTest As procEventListForBabyTestDataTable
    
    Private tableprocFrequencyMeasurementListForBaby As procFrequencyMeasurementListForBabyDataTable
    
    Private tableprocTestListForBaby As procTestListForBabyDataTable

    Private tableprocAudiogramSelect As procAudiogramSelectDataTable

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

        Dim strSchema As String = CStr(info.GetValue("XmlSchema", GetType(String)))
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not ds.Tables("procEventListForBabyTest") Is Nothing) Then
                MyBase.Tables.Add(New procEventListForBabyTestDataTable(ds.Tables("procEventListForBabyTest")))
            End If
            If (Not ds.Tables("procFrequencyMeasurementListForBaby") Is Nothing) Then
                MyBase.Tables.Add(New procFrequencyMeasurementListForBabyDataTable(ds.Tables("procFrequencyMeasurementListForBaby")))
            End If
            If (Not ds.Tables("procTestListForBaby") Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
            End If
            If (Not ds.Tables("procAudiogramSelect") Is Nothing) Then
                MyBase.Tables.Add(New procAudiogramSelectDataTable(ds.Tables("procAudiogramSelect")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars()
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
    Public ReadOnly Property procEventListForBabyTest() As procEventListForBabyTestDataTable
        Get
            Return Me.tableprocEventListForBabyTest
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procFrequencyMeasurementListForBaby() As procFrequencyMeasurementListForBabyDataTable
        Get
            Return Me.tableprocFrequencyMeasurementListForBaby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procTestListForBaby() As procTestListForBabyDataTable
        Get
            Return Me.tableprocTestListForBaby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procAudiogramSelect() As procAudiogramSelectDataTable
        Get
            Return Me.tableprocAudiogramSelect
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As Global.System.Data.SchemaSerializationMode)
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
        Dim cln As DsEventTestFreq = CType(MyBase.Clone,DsEventTestFreq)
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
            Dim ds As New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not ds.Tables("procEventListForBabyTest") Is Nothing) Then
                MyBase.Tables.Add(New procEventListForBabyTestDataTable(ds.Tables("procEventListForBabyTest")))
            End If
            If (Not ds.Tables("procFrequencyMeasurementListForBaby") Is Nothing) Then
                MyBase.Tables.Add(New procFrequencyMeasurementListForBabyDataTable(ds.Tables("procFrequencyMeasurementListForBaby")))
            End If
            If (Not ds.Tables("procTestListForBaby") Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
            End If
            If (Not ds.Tables("procAudiogramSelect") Is Nothing) Then
                MyBase.Tables.Add(New procAudiogramSelectDataTable(ds.Tables("procAudiogramSelect")))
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
        Me.tableprocEventListForBabyTest = CType(MyBase.Tables("procEventListForBabyTest"),procEventListForBabyTestDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocEventListForBabyTest) Is Nothing) Then
                Me.tableprocEventListForBabyTest.InitVars
            End If
        End If
        Me.tableprocFrequencyMeasurementListForBaby = CType(MyBase.Tables("procFrequencyMeasurementListForBaby"),procFrequencyMeasurementListForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocFrequencyMeasurementListForBaby) Is Nothing) Then
                Me.tableprocFrequencyMeasurementListForBaby.InitVars
            End If
        End If
        Me.tableprocTestListForBaby = CType(MyBase.Tables("procTestListForBaby"),procTestListForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocTestListForBaby) Is Nothing) Then
                Me.tableprocTestListForBaby.InitVars
            End If
        End If
        Me.tableprocAudiogramSelect = CType(MyBase.Tables("procAudiogramSelect"), procAudiogramSelectDataTable)
        If (initTable = True) Then
            If (Not (Me.tableprocAudiogramSelect) Is Nothing) Then
                Me.tableprocAudiogramSelect.InitVars()
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEventTestFreq"
        Me.Prefix = ""
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableprocEventListForBabyTest = New procEventListForBabyTestDataTable()
        MyBase.Tables.Add(Me.tableprocEventListForBabyTest)
        Me.tableprocFrequencyMeasurementListForBaby = New procFrequencyMeasurementListForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocFrequencyMeasurementListForBaby)
        Me.tableprocTestListForBaby = New procTestListForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocTestListForBaby)
        Me.tableprocAudiogramSelect = New procAudiogramSelectDataTable()
        MyBase.Tables.Add(Me.tableprocAudiogramSelect)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocEventListForBabyTest() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocFrequencyMeasurementListForBaby() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocTestListForBaby() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeprocAudiogramSelect() As Boolean
        Return False
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsEventTestFreq = New DsEventTestFreq()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub procEventListForBabyTestRowChangeEventHandler(ByVal sender As Object, ByVal e As procEventListForBabyTestRowChangeEvent)
    
    Public Delegate Sub procFrequencyMeasurementListForBabyRowChangeEventHandler(ByVal sender As Object, ByVal e As procFrequencyMeasurementListForBabyRowChangeEvent)
    
    Public Delegate Sub procTestListForBabyRowChangeEventHandler(ByVal sender As Object, ByVal e As procTestListForBabyRowChangeEvent)

    Public Delegate Sub procAudiogramSelectRowChangeEventHandler(ByVal sender As Object, ByVal e As procAudiogramSelectRowChangeEvent)

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procEventListForBabyTestDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnfacility_id As Global.System.Data.DataColumn
        
        Private columnmedical_person_id As Global.System.Data.DataColumn
        
        Private columnevent_status_code As Global.System.Data.DataColumn
        
        Private columnstage_code As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columnevent_date As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnevent_type As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procEventListForBabyTest"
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
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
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
        Public ReadOnly Property change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As procEventListForBabyTestRow
            Get
                Return CType(Me.Rows(index),procEventListForBabyTestRow)
            End Get
        End Property
        
        Public Event procEventListForBabyTestRowChanging As procEventListForBabyTestRowChangeEventHandler
        
        Public Event procEventListForBabyTestRowChanged As procEventListForBabyTestRowChangeEventHandler
        
        Public Event procEventListForBabyTestRowDeleting As procEventListForBabyTestRowChangeEventHandler
        
        Public Event procEventListForBabyTestRowDeleted As procEventListForBabyTestRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocEventListForBabyTestRow(ByVal row As procEventListForBabyTestRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocEventListForBabyTestRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal facility_id As System.Guid, ByVal medical_person_id As System.Guid, ByVal event_status_code As System.Guid, ByVal stage_code As System.Guid, ByVal nursery_level_code As System.Guid, ByVal event_date As Date, ByVal change_user_id As String, ByVal change_datetime As Date, ByVal event_type As String) As procEventListForBabyTestRow
            Dim rowprocEventListForBabyTestRow As procEventListForBabyTestRow = CType(Me.NewRow,procEventListForBabyTestRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, facility_id, medical_person_id, event_status_code, stage_code, nursery_level_code, event_date, change_user_id, change_datetime, event_type}
            rowprocEventListForBabyTestRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocEventListForBabyTestRow)
            Return rowprocEventListForBabyTestRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As procEventListForBabyTestRow
            Return CType(Me.Rows.Find(New Object() {id}),procEventListForBabyTestRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procEventListForBabyTestDataTable = CType(MyBase.Clone,procEventListForBabyTestDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procEventListForBabyTestDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnmedical_person_id = MyBase.Columns("medical_person_id")
            Me.columnevent_status_code = MyBase.Columns("event_status_code")
            Me.columnstage_code = MyBase.Columns("stage_code")
            Me.columnnursery_level_code = MyBase.Columns("nursery_level_code")
            Me.columnevent_date = MyBase.Columns("event_date")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnevent_type = MyBase.Columns("event_type")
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
            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage_code)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columnevent_date = New Global.System.Data.DataColumn("event_date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_date)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_type)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnbaby_id.AllowDBNull = false
            Me.columnfacility_id.AllowDBNull = false
            Me.columnstage_code.AllowDBNull = false
            Me.columnevent_type.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocEventListForBabyTestRow() As procEventListForBabyTestRow
            Return CType(Me.NewRow,procEventListForBabyTestRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procEventListForBabyTestRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procEventListForBabyTestRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procEventListForBabyTestRowChanged(Me, New procEventListForBabyTestRowChangeEvent(CType(e.Row,procEventListForBabyTestRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procEventListForBabyTestRowChanging(Me, New procEventListForBabyTestRowChangeEvent(CType(e.Row,procEventListForBabyTestRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procEventListForBabyTestRowDeleted(Me, New procEventListForBabyTestRowChangeEvent(CType(e.Row,procEventListForBabyTestRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procEventListForBabyTestRowDeleting(Me, New procEventListForBabyTestRowChangeEvent(CType(e.Row,procEventListForBabyTestRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocEventListForBabyTestRow(ByVal row As procEventListForBabyTestRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventTestFreq = New DsEventTestFreq()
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
            attribute2.FixedValue = "procEventListForBabyTestDataTable"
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
    Public Class procFrequencyMeasurementListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columntest_id As Global.System.Data.DataColumn
        
        Private columnfrequency As Global.System.Data.DataColumn
        
        Private columnfrequency_type As Global.System.Data.DataColumn
        
        Private columnpercentage_correct As Global.System.Data.DataColumn
        
        Private columndb_level As Global.System.Data.DataColumn
        
        Private columnmasked As Global.System.Data.DataColumn
        
        Private columndb_level_qualifier As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnResponse_Type_desc As Global.System.Data.DataColumn
        
        Private columndb_description As Global.System.Data.DataColumn
        
        Private columnpercentage_description As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnevent_type As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procFrequencyMeasurementListForBaby"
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
        Public ReadOnly Property test_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrequency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property frequency_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrequency_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property percentage_correctColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpercentage_correct
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property db_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndb_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maskedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmasked
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property db_level_qualifierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndb_level_qualifier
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
        Public ReadOnly Property Response_Type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnResponse_Type_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property db_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndb_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property percentage_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpercentage_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As procFrequencyMeasurementListForBabyRow
            Get
                Return CType(Me.Rows(index),procFrequencyMeasurementListForBabyRow)
            End Get
        End Property
        
        Public Event procFrequencyMeasurementListForBabyRowChanging As procFrequencyMeasurementListForBabyRowChangeEventHandler
        
        Public Event procFrequencyMeasurementListForBabyRowChanged As procFrequencyMeasurementListForBabyRowChangeEventHandler
        
        Public Event procFrequencyMeasurementListForBabyRowDeleting As procFrequencyMeasurementListForBabyRowChangeEventHandler
        
        Public Event procFrequencyMeasurementListForBabyRowDeleted As procFrequencyMeasurementListForBabyRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocFrequencyMeasurementListForBabyRow(ByVal row As procFrequencyMeasurementListForBabyRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocFrequencyMeasurementListForBabyRow(ByVal id As System.Guid, ByVal test_id As System.Guid, ByVal frequency As Integer, ByVal frequency_type As String, ByVal percentage_correct As Byte, ByVal db_level As Integer, ByVal masked As String, ByVal db_level_qualifier As System.Guid, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal Response_Type_desc As String, ByVal db_description As String, ByVal percentage_description As String, ByVal baby_id As System.Guid, ByVal event_type As String) As procFrequencyMeasurementListForBabyRow
            Dim rowprocFrequencyMeasurementListForBabyRow As procFrequencyMeasurementListForBabyRow = CType(Me.NewRow,procFrequencyMeasurementListForBabyRow)
            Dim columnValuesArray() As Object = New Object() {id, test_id, frequency, frequency_type, percentage_correct, db_level, masked, db_level_qualifier, change_datetime, change_user_id, Response_Type_desc, db_description, percentage_description, baby_id, event_type}
            rowprocFrequencyMeasurementListForBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocFrequencyMeasurementListForBabyRow)
            Return rowprocFrequencyMeasurementListForBabyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As procFrequencyMeasurementListForBabyRow
            Return CType(Me.Rows.Find(New Object() {id}),procFrequencyMeasurementListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procFrequencyMeasurementListForBabyDataTable = CType(MyBase.Clone,procFrequencyMeasurementListForBabyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procFrequencyMeasurementListForBabyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columntest_id = MyBase.Columns("test_id")
            Me.columnfrequency = MyBase.Columns("frequency")
            Me.columnfrequency_type = MyBase.Columns("frequency_type")
            Me.columnpercentage_correct = MyBase.Columns("percentage_correct")
            Me.columndb_level = MyBase.Columns("db_level")
            Me.columnmasked = MyBase.Columns("masked")
            Me.columndb_level_qualifier = MyBase.Columns("db_level_qualifier")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnResponse_Type_desc = MyBase.Columns("Response_Type_desc")
            Me.columndb_description = MyBase.Columns("db_description")
            Me.columnpercentage_description = MyBase.Columns("percentage_description")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnevent_type = MyBase.Columns("event_type")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columntest_id = New Global.System.Data.DataColumn("test_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_id)
            Me.columnfrequency = New Global.System.Data.DataColumn("frequency", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrequency)
            Me.columnfrequency_type = New Global.System.Data.DataColumn("frequency_type", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrequency_type)
            Me.columnpercentage_correct = New Global.System.Data.DataColumn("percentage_correct", GetType(System.Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpercentage_correct)
            Me.columndb_level = New Global.System.Data.DataColumn("db_level", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndb_level)
            Me.columnmasked = New Global.System.Data.DataColumn("masked", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmasked)
            Me.columndb_level_qualifier = New Global.System.Data.DataColumn("db_level_qualifier", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndb_level_qualifier)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnResponse_Type_desc = New Global.System.Data.DataColumn("Response_Type_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnResponse_Type_desc)
            Me.columndb_description = New Global.System.Data.DataColumn("db_description", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndb_description)
            Me.columnpercentage_description = New Global.System.Data.DataColumn("percentage_description", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpercentage_description)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_type)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint2", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columntest_id.AllowDBNull = false
            Me.columnfrequency_type.AllowDBNull = false
            Me.columnmasked.AllowDBNull = false
            Me.columndb_level_qualifier.AllowDBNull = false
            Me.columndb_description.ReadOnly = true
            Me.columnpercentage_description.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocFrequencyMeasurementListForBabyRow() As procFrequencyMeasurementListForBabyRow
            Return CType(Me.NewRow,procFrequencyMeasurementListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procFrequencyMeasurementListForBabyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procFrequencyMeasurementListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procFrequencyMeasurementListForBabyRowChanged(Me, New procFrequencyMeasurementListForBabyRowChangeEvent(CType(e.Row,procFrequencyMeasurementListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procFrequencyMeasurementListForBabyRowChanging(Me, New procFrequencyMeasurementListForBabyRowChangeEvent(CType(e.Row,procFrequencyMeasurementListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procFrequencyMeasurementListForBabyRowDeleted(Me, New procFrequencyMeasurementListForBabyRowChangeEvent(CType(e.Row,procFrequencyMeasurementListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procFrequencyMeasurementListForBabyRowDeleting(Me, New procFrequencyMeasurementListForBabyRowChangeEvent(CType(e.Row,procFrequencyMeasurementListForBabyRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocFrequencyMeasurementListForBabyRow(ByVal row As procFrequencyMeasurementListForBabyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventTestFreq = New DsEventTestFreq()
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
            attribute2.FixedValue = "procFrequencyMeasurementListForBabyDataTable"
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
    Public Class procTestListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnevent_id As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnfacility_id As Global.System.Data.DataColumn
        
        Private columnfacility_name As Global.System.Data.DataColumn
        
        Private columnstage_code As Global.System.Data.DataColumn
        
        Private columnEHDI_Stage_desc As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columnevent_type As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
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
        Public Overloads Function AddprocTestListForBabyRow(ByVal event_id As System.Guid, ByVal baby_id As System.Guid, ByVal facility_id As System.Guid, ByVal facility_name As String, ByVal stage_code As System.Guid, ByVal EHDI_Stage_desc As String, ByVal nursery_level_code As System.Guid, ByVal event_type As String, ByVal event_change_datetime As Date, ByVal event_change_user_id As String, ByVal test_id As System.Guid, ByVal test_type As System.Guid, ByVal test_type_desc As String, ByVal screener_id As System.Guid, ByVal Tester_FullName As String, ByVal ear As String, ByVal ear_desc As String, ByVal result As System.Guid, ByVal Test_Result_desc As String, ByVal test_invalid As String, ByVal reason_for_invalid As String, ByVal click_vs_tone As String, ByVal click_vs_tone_desc As String, ByVal conduction As String, ByVal conduction_desc As String, ByVal tymp_probe_frequency As Integer, ByVal equip_test_id As String, ByVal merge_source_id As Integer, ByVal EquipmentName As String, ByVal test_date As Date, ByVal test_change_user_id As String, ByVal scale As Char, ByVal test_change_datetime As Date) As procTestListForBabyRow
            Dim rowprocTestListForBabyRow As procTestListForBabyRow = CType(Me.NewRow,procTestListForBabyRow)
            Dim columnValuesArray() As Object = New Object() {event_id, baby_id, facility_id, facility_name, stage_code, EHDI_Stage_desc, nursery_level_code, event_type, event_change_datetime, event_change_user_id, test_id, test_type, test_type_desc, screener_id, Tester_FullName, ear, ear_desc, result, Test_Result_desc, test_invalid, reason_for_invalid, click_vs_tone, click_vs_tone_desc, conduction, conduction_desc, tymp_probe_frequency, equip_test_id, merge_source_id, EquipmentName, test_date, test_change_user_id, test_change_datetime}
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
            Return New procTestListForBabyDataTable()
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
            Me.columnevent_type = MyBase.Columns("event_type")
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnevent_id = New Global.System.Data.DataColumn("event_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_id)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_id)
            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_name)
            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage_code)
            Me.columnEHDI_Stage_desc = New Global.System.Data.DataColumn("EHDI_Stage_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEHDI_Stage_desc)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_type)
            Me.columnevent_change_datetime = New Global.System.Data.DataColumn("event_change_datetime", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_change_datetime)
            Me.columnevent_change_user_id = New Global.System.Data.DataColumn("event_change_user_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_change_user_id)
            Me.columntest_id = New Global.System.Data.DataColumn("test_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_id)
            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type)
            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type_desc)
            Me.columnscreener_id = New Global.System.Data.DataColumn("screener_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscreener_id)
            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTester_FullName)
            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear_desc)
            Me.columnresult = New Global.System.Data.DataColumn("result", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresult)
            Me.columnTest_Result_desc = New Global.System.Data.DataColumn("Test_Result_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTest_Result_desc)
            Me.columntest_invalid = New Global.System.Data.DataColumn("test_invalid", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_invalid)
            Me.columnreason_for_invalid = New Global.System.Data.DataColumn("reason_for_invalid", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason_for_invalid)
            Me.columnclick_vs_tone = New Global.System.Data.DataColumn("click_vs_tone", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone)
            Me.columnclick_vs_tone_desc = New Global.System.Data.DataColumn("click_vs_tone_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone_desc)
            Me.columnconduction = New Global.System.Data.DataColumn("conduction", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction)
            Me.columnconduction_desc = New Global.System.Data.DataColumn("conduction_desc", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction_desc)
            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntymp_probe_frequency)
            Me.columnequip_test_id = New Global.System.Data.DataColumn("equip_test_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnequip_test_id)
            Me.columnmerge_source_id = New Global.System.Data.DataColumn("merge_source_id", GetType(System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_source_id)
            Me.columnEquipmentName = New Global.System.Data.DataColumn("EquipmentName", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEquipmentName)
            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_date)
            Me.columntest_change_user_id = New Global.System.Data.DataColumn("test_change_user_id", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_change_user_id)
            Me.columntest_change_datetime = New Global.System.Data.DataColumn("test_change_datetime", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_change_datetime)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint3", New Global.System.Data.DataColumn() {Me.columntest_id}, true))
            Me.columntest_id.AllowDBNull = false
            Me.columntest_id.Unique = true
            Me.columntest_type.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocTestListForBabyRow() As procTestListForBabyRow
            Return CType(Me.NewRow,procTestListForBabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procTestListForBabyRow(builder)
        End Function
        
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
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventTestFreq = New DsEventTestFreq()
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
            attribute2.FixedValue = "procTestListForBabyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    Public Class procAudiogramSelectDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnid As Global.System.Data.DataColumn

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columntitle As Global.System.Data.DataColumn

        Private columndate_created As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
            Me.TableName = "procAudiogramSelect"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property date_createdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_created
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Default ReadOnly Property Item(ByVal index As Integer) As procAudiogramSelectRow
            Get
                Return CType(Me.Rows(index), procAudiogramSelectRow)
            End Get
        End Property

        Public Event procAudiogramSelectRowChanging As procAudiogramSelectRowChangeEventHandler

        Public Event procAudiogramSelectRowChanged As procAudiogramSelectRowChangeEventHandler

        Public Event procAudiogramSelectRowDeleting As procAudiogramSelectRowChangeEventHandler

        Public Event procAudiogramSelectRowDeleted As procAudiogramSelectRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Sub AddprocAudiogramSelectRow(ByVal row As procAudiogramSelectRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overloads Function AddprocAudiogramSelectRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal title As String, ByVal date_created As Date) As procAudiogramSelectRow
            Dim rowprocAudiogramSelectRow As procAudiogramSelectRow = CType(Me.NewRow, procAudiogramSelectRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, title, date_created}
            rowprocAudiogramSelectRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocAudiogramSelectRow)
            Return rowprocAudiogramSelectRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function FindByid(ByVal id As System.Guid) As procAudiogramSelectRow
            Return CType(Me.Rows.Find(New Object() {id}), procAudiogramSelectRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procAudiogramSelectDataTable = CType(MyBase.Clone, procAudiogramSelectDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procAudiogramSelectDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columntitle = MyBase.Columns("title")
            Me.columndate_created = MyBase.Columns("date_created")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columndate_created = New Global.System.Data.DataColumn("date_created", GetType(System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_created)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint4", New Global.System.Data.DataColumn() {Me.columnid}, True))
            Me.columnid.AllowDBNull = False
            Me.columnid.Unique = True
            Me.columnbaby_id.AllowDBNull = False
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function NewprocAudiogramSelectRow() As procAudiogramSelectRow
            Return CType(Me.NewRow, procAudiogramSelectRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procAudiogramSelectRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procAudiogramSelectRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent procAudiogramSelectRowChanged(Me, New procAudiogramSelectRowChangeEvent(CType(e.Row, procAudiogramSelectRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent procAudiogramSelectRowChanging(Me, New procAudiogramSelectRowChangeEvent(CType(e.Row, procAudiogramSelectRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent procAudiogramSelectRowDeleted(Me, New procAudiogramSelectRowChangeEvent(CType(e.Row, procAudiogramSelectRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent procAudiogramSelectRowDeleting(Me, New procAudiogramSelectRowChangeEvent(CType(e.Row, procAudiogramSelectRow), e.Action))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub RemoveprocAudiogramSelectRow(ByVal row As procAudiogramSelectRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEventTestFreq = New DsEventTestFreq()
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
            attribute2.FixedValue = "procAudiogramSelectDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procEventListForBabyTestRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocEventListForBabyTest As procEventListForBabyTestDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocEventListForBabyTest = CType(Me.Table,procEventListForBabyTestDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocEventListForBabyTest.idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocEventListForBabyTest.baby_idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocEventListForBabyTest.facility_idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.facility_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property medical_person_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocEventListForBabyTest.medical_person_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'medical_person_id' in table 'procEventListForBabyTest' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.medical_person_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_status_code() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocEventListForBabyTest.event_status_codeColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_status_code' in table 'procEventListForBabyTest' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.event_status_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocEventListForBabyTest.stage_codeColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery_level_code() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocEventListForBabyTest.nursery_level_codeColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'procEventListForBabyTest' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.nursery_level_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListForBabyTest.event_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_date' in table 'procEventListForBabyTest' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.event_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListForBabyTest.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procEventListForBabyTest' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocEventListForBabyTest.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procEventListForBabyTest' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Return CType(Me(Me.tableprocEventListForBabyTest.event_typeColumn),String)
            End Get
            Set
                Me(Me.tableprocEventListForBabyTest.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismedical_person_idNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.medical_person_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmedical_person_idNull()
            Me(Me.tableprocEventListForBabyTest.medical_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_status_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.event_status_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_status_codeNull()
            Me(Me.tableprocEventListForBabyTest.event_status_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnursery_level_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.nursery_level_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnursery_level_codeNull()
            Me(Me.tableprocEventListForBabyTest.nursery_level_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_dateNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.event_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_dateNull()
            Me(Me.tableprocEventListForBabyTest.event_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocEventListForBabyTest.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocEventListForBabyTest.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocEventListForBabyTest.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procFrequencyMeasurementListForBabyRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocFrequencyMeasurementListForBaby As procFrequencyMeasurementListForBabyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocFrequencyMeasurementListForBaby = CType(Me.Table,procFrequencyMeasurementListForBabyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocFrequencyMeasurementListForBaby.idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocFrequencyMeasurementListForBaby.test_idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.test_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'frequency' in table 'procFrequencyMeasurementListForBaby' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.frequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property frequency_type() As String
            Get
                Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.frequency_typeColumn),String)
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.frequency_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property percentage_correct() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_correctColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'percentage_correct' in table 'procFrequencyMeasurementListForB"& _ 
                            "aby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_correctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property db_level() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.db_levelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'db_level' in table 'procFrequencyMeasurementListForBaby' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.db_levelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property masked() As String
            Get
                Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.maskedColumn),String)
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.maskedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property db_level_qualifier() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocFrequencyMeasurementListForBaby.db_level_qualifierColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.db_level_qualifierColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procFrequencyMeasurementListForBaby"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procFrequencyMeasurementListForBaby"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Response_Type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.Response_Type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Response_Type_desc' in table 'procFrequencyMeasurementListFor"& _ 
                            "Baby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.Response_Type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property db_description() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.db_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'db_description' in table 'procFrequencyMeasurementListForBaby"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.db_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property percentage_description() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'percentage_description' in table 'procFrequencyMeasurementList"& _ 
                            "ForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocFrequencyMeasurementListForBaby.baby_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'procFrequencyMeasurementListForBaby' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocFrequencyMeasurementListForBaby.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'procFrequencyMeasurementListForBaby' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocFrequencyMeasurementListForBaby.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfrequencyNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.frequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfrequencyNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispercentage_correctNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.percentage_correctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpercentage_correctNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_correctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdb_levelNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.db_levelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdb_levelNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.db_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsResponse_Type_descNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.Response_Type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetResponse_Type_descNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.Response_Type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdb_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.db_descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdb_descriptionNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.db_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispercentage_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.percentage_descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpercentage_descriptionNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.percentage_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableprocFrequencyMeasurementListForBaby.event_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableprocFrequencyMeasurementListForBaby.event_typeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procTestListForBabyRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocTestListForBaby As procTestListForBabyDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocTestListForBaby = CType(Me.Table,procTestListForBabyDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.event_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.baby_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.facility_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.facility_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.facility_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_name' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.facility_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property stage_code() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.stage_codeColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'stage_code' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.stage_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EHDI_Stage_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EHDI_Stage_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery_level_code() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.nursery_level_codeColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.nursery_level_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.event_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_type' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.event_change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_change_datetime' in table 'procTestListForBaby' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property event_change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.event_change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'event_change_user_id' in table 'procTestListForBaby' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.event_change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocTestListForBaby.test_idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocTestListForBaby.test_typeColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing,System.Guid)
                Else
                    Return CType(result,System.Guid)
                End If
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_type_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property screener_id() As System.Guid
            Get
                Try 
                    Dim result As Object = Me(Me.tableprocTestListForBaby.screener_idColumn)
                    If (result Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(result,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'screener_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.screener_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Tester_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.Tester_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Tester_FullName' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.Tester_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.ear_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.ear_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property result() As System.Guid
            Get
                Try 
                    Dim resultValue As Object = Me(Me.tableprocTestListForBaby.resultColumn)
                    If (resultValue Is Nothing) Then
                        Return CType(Nothing,System.Guid)
                    Else
                        Return CType(resultValue,System.Guid)
                    End If
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'result' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.resultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Test_Result_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.Test_Result_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Test_Result_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.Test_Result_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_invalidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_invalid' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_invalidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reason_for_invalid() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.reason_for_invalidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'reason_for_invalid' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.reason_for_invalidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_vs_tone() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.click_vs_toneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_vs_tone' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.click_vs_toneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property click_vs_tone_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'click_vs_tone_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.conductionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'conduction' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.conductionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property conduction_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.conduction_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'conduction_desc' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.conduction_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tymp_probe_frequency() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tymp_probe_frequency' in table 'procTestListForBaby' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property equip_test_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.equip_test_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'equip_test_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.equip_test_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property merge_source_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.merge_source_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'merge_source_id' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.merge_source_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EquipmentName() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.EquipmentNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EquipmentName' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.EquipmentNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_date() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_date' in table 'procTestListForBaby' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_change_user_id' in table 'procTestListForBaby' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property test_change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocTestListForBaby.test_change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'test_change_datetime' in table 'procTestListForBaby' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocTestListForBaby.test_change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_idNull()
            Me(Me.tableprocTestListForBaby.event_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.baby_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableprocTestListForBaby.baby_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.facility_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_idNull()
            Me(Me.tableprocTestListForBaby.facility_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_nameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.facility_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_nameNull()
            Me(Me.tableprocTestListForBaby.facility_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstage_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.stage_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstage_codeNull()
            Me(Me.tableprocTestListForBaby.stage_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEHDI_Stage_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.EHDI_Stage_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEHDI_Stage_descNull()
            Me(Me.tableprocTestListForBaby.EHDI_Stage_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnursery_level_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.nursery_level_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnursery_level_codeNull()
            Me(Me.tableprocTestListForBaby.nursery_level_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_typeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_typeNull()
            Me(Me.tableprocTestListForBaby.event_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_change_datetimeNull()
            Me(Me.tableprocTestListForBaby.event_change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isevent_change_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.event_change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setevent_change_user_idNull()
            Me(Me.tableprocTestListForBaby.event_change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_type_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_type_descNull()
            Me(Me.tableprocTestListForBaby.test_type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isscreener_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.screener_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setscreener_idNull()
            Me(Me.tableprocTestListForBaby.screener_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTester_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.Tester_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTester_FullNameNull()
            Me(Me.tableprocTestListForBaby.Tester_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetearNull()
            Me(Me.tableprocTestListForBaby.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isear_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.ear_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setear_descNull()
            Me(Me.tableprocTestListForBaby.ear_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsresultNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.resultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetresultNull()
            Me(Me.tableprocTestListForBaby.resultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTest_Result_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.Test_Result_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTest_Result_descNull()
            Me(Me.tableprocTestListForBaby.Test_Result_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_invalidNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_invalidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_invalidNull()
            Me(Me.tableprocTestListForBaby.test_invalidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isreason_for_invalidNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.reason_for_invalidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setreason_for_invalidNull()
            Me(Me.tableprocTestListForBaby.reason_for_invalidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_vs_toneNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.click_vs_toneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_toneNull()
            Me(Me.tableprocTestListForBaby.click_vs_toneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isclick_vs_tone_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.click_vs_tone_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setclick_vs_tone_descNull()
            Me(Me.tableprocTestListForBaby.click_vs_tone_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsconductionNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.conductionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetconductionNull()
            Me(Me.tableprocTestListForBaby.conductionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isconduction_descNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.conduction_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setconduction_descNull()
            Me(Me.tableprocTestListForBaby.conduction_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istymp_probe_frequencyNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settymp_probe_frequencyNull()
            Me(Me.tableprocTestListForBaby.tymp_probe_frequencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isequip_test_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.equip_test_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setequip_test_idNull()
            Me(Me.tableprocTestListForBaby.equip_test_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismerge_source_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.merge_source_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmerge_source_idNull()
            Me(Me.tableprocTestListForBaby.merge_source_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEquipmentNameNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.EquipmentNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEquipmentNameNull()
            Me(Me.tableprocTestListForBaby.EquipmentNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_dateNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_dateNull()
            Me(Me.tableprocTestListForBaby.test_dateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_change_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_change_user_idNull()
            Me(Me.tableprocTestListForBaby.test_change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istest_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocTestListForBaby.test_change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settest_change_datetimeNull()
            Me(Me.tableprocTestListForBaby.test_change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    Public Class procAudiogramSelectRow
        Inherits Global.System.Data.DataRow

        Private tableprocAudiogramSelect As procAudiogramSelectDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocAudiogramSelect = CType(Me.Table, procAudiogramSelectDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocAudiogramSelect.idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing, System.Guid)
                Else
                    Return CType(result, System.Guid)
                End If
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableprocAudiogramSelect.idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property baby_id() As System.Guid
            Get
                Dim result As Object = Me(Me.tableprocAudiogramSelect.baby_idColumn)
                If (result Is Nothing) Then
                    Return CType(Nothing, System.Guid)
                Else
                    Return CType(result, System.Guid)
                End If
            End Get
            Set(ByVal value As System.Guid)
                Me(Me.tableprocAudiogramSelect.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property title() As String
            Get
                Try
                    Return CType(Me(Me.tableprocAudiogramSelect.titleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'title' in table 'procAudiogramSelect' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableprocAudiogramSelect.titleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Property date_created() As Date
            Get
                Try
                    Return CType(Me(Me.tableprocAudiogramSelect.date_createdColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_created' in table 'procAudiogramSelect' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableprocAudiogramSelect.date_createdColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableprocAudiogramSelect.titleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub SettitleNull()
            Me(Me.tableprocAudiogramSelect.titleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Function Isdate_createdNull() As Boolean
            Return Me.IsNull(Me.tableprocAudiogramSelect.date_createdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub Setdate_createdNull()
            Me(Me.tableprocAudiogramSelect.date_createdColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>
    Public Class procAudiogramSelectRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As procAudiogramSelectRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New(ByVal row As procAudiogramSelectRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public ReadOnly Property Row() As procAudiogramSelectRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>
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
    Public Class procEventListForBabyTestRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As procEventListForBabyTestRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procEventListForBabyTestRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procEventListForBabyTestRow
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
    Public Class procFrequencyMeasurementListForBabyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As procFrequencyMeasurementListForBabyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procFrequencyMeasurementListForBabyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procFrequencyMeasurementListForBabyRow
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
    Public Class procTestListForBabyRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As procTestListForBabyRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procTestListForBabyRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procTestListForBabyRow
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
