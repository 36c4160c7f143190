Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCDC"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class dsCDC
    Inherits Global.System.Data.DataSet

    Private tableHearing_Loss_Counts As Hearing_Loss_CountsDataTable
    Private tableprocCDCDataForExport As procCDCDataForExportDataTable
    Private tableLtFUList As LtFUListDataTable
    Private tableHearing_Loss_Type As Hearing_Loss_TypeDataTable
    Private tableDemographics As DemographicsDataTable
    Private tablecriteria As criteriaDataTable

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
            If (Not (ds.Tables("Hearing_Loss_Counts")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_Loss_CountsDataTable(ds.Tables("Hearing_Loss_Counts")))
            End If
            If (Not (ds.Tables("procCDCDataForExport")) Is Nothing) Then
                MyBase.Tables.Add(New procCDCDataForExportDataTable(ds.Tables("procCDCDataForExport")))
            End If
            If (Not (ds.Tables("LtFUList")) Is Nothing) Then
                MyBase.Tables.Add(New LtFUListDataTable(ds.Tables("LtFUList")))
            End If
            If (Not (ds.Tables("Hearing_Loss_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_Loss_TypeDataTable(ds.Tables("Hearing_Loss_Type")))
            End If
            If (Not (ds.Tables("Demographics")) Is Nothing) Then
                MyBase.Tables.Add(New DemographicsDataTable(ds.Tables("Demographics")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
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
    Public ReadOnly Property Hearing_Loss_Counts() As Hearing_Loss_CountsDataTable
        Get
            Return Me.tableHearing_Loss_Counts
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property procCDCDataForExport() As procCDCDataForExportDataTable
        Get
            Return Me.tableprocCDCDataForExport
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property LtFUList() As LtFUListDataTable
        Get
            Return Me.tableLtFUList
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Hearing_Loss_Type() As Hearing_Loss_TypeDataTable
        Get
            Return Me.tableHearing_Loss_Type
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Demographics() As DemographicsDataTable
        Get
            Return Me.tableDemographics
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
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
        Dim cln As dsCDC = CType(MyBase.Clone,dsCDC)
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
            If (Not (ds.Tables("Hearing_Loss_Counts")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_Loss_CountsDataTable(ds.Tables("Hearing_Loss_Counts")))
            End If
            If (Not (ds.Tables("procCDCDataForExport")) Is Nothing) Then
                MyBase.Tables.Add(New procCDCDataForExportDataTable(ds.Tables("procCDCDataForExport")))
            End If
            If (Not (ds.Tables("LtFUList")) Is Nothing) Then
                MyBase.Tables.Add(New LtFUListDataTable(ds.Tables("LtFUList")))
            End If
            If (Not (ds.Tables("Hearing_Loss_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_Loss_TypeDataTable(ds.Tables("Hearing_Loss_Type")))
            End If
            If (Not (ds.Tables("Demographics")) Is Nothing) Then
                MyBase.Tables.Add(New DemographicsDataTable(ds.Tables("Demographics")))
            End If
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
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
        Me.tableHearing_Loss_Counts = CType(MyBase.Tables("Hearing_Loss_Counts"),Hearing_Loss_CountsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearing_Loss_Counts) Is Nothing) Then
                Me.tableHearing_Loss_Counts.InitVars
            End If
        End If
        Me.tableprocCDCDataForExport = CType(MyBase.Tables("procCDCDataForExport"),procCDCDataForExportDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocCDCDataForExport) Is Nothing) Then
                Me.tableprocCDCDataForExport.InitVars
            End If
        End If
        Me.tableLtFUList = CType(MyBase.Tables("LtFUList"),LtFUListDataTable)
        If (initTable = true) Then
            If (Not (Me.tableLtFUList) Is Nothing) Then
                Me.tableLtFUList.InitVars
            End If
        End If
        Me.tableHearing_Loss_Type = CType(MyBase.Tables("Hearing_Loss_Type"),Hearing_Loss_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearing_Loss_Type) Is Nothing) Then
                Me.tableHearing_Loss_Type.InitVars
            End If
        End If
        Me.tableDemographics = CType(MyBase.Tables("Demographics"),DemographicsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDemographics) Is Nothing) Then
                Me.tableDemographics.InitVars
            End If
        End If
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCDC"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsCDC.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHearing_Loss_Counts = New Hearing_Loss_CountsDataTable()
        MyBase.Tables.Add(Me.tableHearing_Loss_Counts)
        Me.tableprocCDCDataForExport = New procCDCDataForExportDataTable()
        MyBase.Tables.Add(Me.tableprocCDCDataForExport)
        Me.tableLtFUList = New LtFUListDataTable()
        MyBase.Tables.Add(Me.tableLtFUList)
        Me.tableHearing_Loss_Type = New Hearing_Loss_TypeDataTable()
        MyBase.Tables.Add(Me.tableHearing_Loss_Type)
        Me.tableDemographics = New DemographicsDataTable()
        MyBase.Tables.Add(Me.tableDemographics)
        Me.tablecriteria = New criteriaDataTable()
        MyBase.Tables.Add(Me.tablecriteria)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHearing_Loss_Counts() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocCDCDataForExport() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeLtFUList() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHearing_Loss_Type() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeDemographics() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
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
        Dim ds As dsCDC = New dsCDC()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Hearing_Loss_CountsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnear As Global.System.Data.DataColumn

        Private columnlaterality As Global.System.Data.DataColumn

        Private columntype As Global.System.Data.DataColumn

        Private columndegree As Global.System.Data.DataColumn

        Private columnn As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Hearing_Loss_Counts"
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
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lateralityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlaterality
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property degreeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndegree
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnn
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Hearing_Loss_CountsRow
            Get
                Return CType(Me.Rows(index),Hearing_Loss_CountsRow)
            End Get
        End Property

        Public Event Hearing_Loss_CountsRowChanging As Hearing_Loss_CountsRowChangeEventHandler

        Public Event Hearing_Loss_CountsRowChanged As Hearing_Loss_CountsRowChangeEventHandler

        Public Event Hearing_Loss_CountsRowDeleting As Hearing_Loss_CountsRowChangeEventHandler

        Public Event Hearing_Loss_CountsRowDeleted As Hearing_Loss_CountsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHearing_Loss_CountsRow(ByVal row As Hearing_Loss_CountsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHearing_Loss_CountsRow(ByVal ear As String, ByVal laterality As String, ByVal type As String, ByVal degree As String, ByVal n As Integer) As Hearing_Loss_CountsRow
            Dim rowHearing_Loss_CountsRow As Hearing_Loss_CountsRow = CType(Me.NewRow,Hearing_Loss_CountsRow)
            Dim columnValuesArray() As Object = New Object() {ear, laterality, type, degree, n}
            rowHearing_Loss_CountsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHearing_Loss_CountsRow)
            Return rowHearing_Loss_CountsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Hearing_Loss_CountsDataTable = CType(MyBase.Clone,Hearing_Loss_CountsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Hearing_Loss_CountsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnear = MyBase.Columns("ear")

            Me.columnlaterality = MyBase.Columns("laterality")

            Me.columntype = MyBase.Columns("type")

            Me.columndegree = MyBase.Columns("degree")

            Me.columnn = MyBase.Columns("n")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnlaterality = New Global.System.Data.DataColumn("laterality", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnlaterality)

            Me.columntype = New Global.System.Data.DataColumn("type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntype)

            Me.columndegree = New Global.System.Data.DataColumn("degree", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndegree)

            Me.columnn = New Global.System.Data.DataColumn("n", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnn)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHearing_Loss_CountsRow() As Hearing_Loss_CountsRow
            Return CType(Me.NewRow,Hearing_Loss_CountsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Hearing_Loss_CountsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Hearing_Loss_CountsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Hearing_Loss_CountsRowChangedEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_CountsRowChanged(Me, New Hearing_Loss_CountsRowChangeEvent(CType(e.Row,Hearing_Loss_CountsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Hearing_Loss_CountsRowChangingEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_CountsRowChanging(Me, New Hearing_Loss_CountsRowChangeEvent(CType(e.Row,Hearing_Loss_CountsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Hearing_Loss_CountsRowDeletedEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_CountsRowDeleted(Me, New Hearing_Loss_CountsRowChangeEvent(CType(e.Row,Hearing_Loss_CountsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Hearing_Loss_CountsRowDeletingEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_CountsRowDeleting(Me, New Hearing_Loss_CountsRowChangeEvent(CType(e.Row,Hearing_Loss_CountsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHearing_Loss_CountsRow(ByVal row As Hearing_Loss_CountsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCDC = New dsCDC()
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
            attribute2.FixedValue = "Hearing_Loss_CountsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    Partial Public Class Hearing_Loss_CountsRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearing_Loss_Counts = CType(Me.Table,Hearing_Loss_CountsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ear() As String
            Get
                Try
                    Return CType(Me(Me.tableHearing_Loss_Counts.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'Hearing_Loss_Counts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Counts.earColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property laterality() As String
            Get
                Try
                    Return CType(Me(Me.tableHearing_Loss_Counts.lateralityColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'laterality' in table 'Hearing_Loss_Counts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Counts.lateralityColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property type() As String
            Get
                Try
                    Return CType(Me(Me.tableHearing_Loss_Counts.typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'type' in table 'Hearing_Loss_Counts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Counts.typeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property degree() As String
            Get
                Try
                    Return CType(Me(Me.tableHearing_Loss_Counts.degreeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'degree' in table 'Hearing_Loss_Counts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Counts.degreeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property n() As Integer
            Get
                Try
                    Return CType(Me(Me.tableHearing_Loss_Counts.nColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'n' in table 'Hearing_Loss_Counts' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Loss_Counts.nColumn) = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Hearing_Loss_CountsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Hearing_Loss_CountsRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Hearing_Loss_CountsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Hearing_Loss_CountsRow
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class procCDCDataForExportDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnN As Global.System.Data.DataColumn

        Private columnreport_item As Global.System.Data.DataColumn

        Private columnreport_section As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procCDCDataForExport"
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
        Public ReadOnly Property NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property report_itemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreport_item
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property report_sectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreport_section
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As procCDCDataForExportRow
            Get
                Return CType(Me.Rows(index),procCDCDataForExportRow)
            End Get
        End Property

        Public Event procCDCDataForExportRowChanging As procCDCDataForExportRowChangeEventHandler

        Public Event procCDCDataForExportRowChanged As procCDCDataForExportRowChangeEventHandler

        Public Event procCDCDataForExportRowDeleting As procCDCDataForExportRowChangeEventHandler

        Public Event procCDCDataForExportRowDeleted As procCDCDataForExportRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocCDCDataForExportRow(ByVal row As procCDCDataForExportRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocCDCDataForExportRow(ByVal N As Integer, ByVal report_item As String, ByVal report_section As Integer) As procCDCDataForExportRow
            Dim rowprocCDCDataForExportRow As procCDCDataForExportRow = CType(Me.NewRow,procCDCDataForExportRow)
            Dim columnValuesArray() As Object = New Object() {N, report_item, report_section}
            rowprocCDCDataForExportRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocCDCDataForExportRow)
            Return rowprocCDCDataForExportRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procCDCDataForExportDataTable = CType(MyBase.Clone,procCDCDataForExportDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procCDCDataForExportDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnN = MyBase.Columns("N")

            Me.columnreport_item = MyBase.Columns("report_item")

            Me.columnreport_section = MyBase.Columns("report_section")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnN = New Global.System.Data.DataColumn("N", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnN)

            Me.columnreport_item = New Global.System.Data.DataColumn("report_item", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnreport_item)

            Me.columnreport_section = New Global.System.Data.DataColumn("report_section", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnreport_section)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocCDCDataForExportRow() As procCDCDataForExportRow
            Return CType(Me.NewRow,procCDCDataForExportRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procCDCDataForExportRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procCDCDataForExportRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.procCDCDataForExportRowChangedEvent) Is Nothing) Then
                RaiseEvent procCDCDataForExportRowChanged(Me, New procCDCDataForExportRowChangeEvent(CType(e.Row,procCDCDataForExportRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.procCDCDataForExportRowChangingEvent) Is Nothing) Then
                RaiseEvent procCDCDataForExportRowChanging(Me, New procCDCDataForExportRowChangeEvent(CType(e.Row,procCDCDataForExportRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.procCDCDataForExportRowDeletedEvent) Is Nothing) Then
                RaiseEvent procCDCDataForExportRowDeleted(Me, New procCDCDataForExportRowChangeEvent(CType(e.Row,procCDCDataForExportRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.procCDCDataForExportRowDeletingEvent) Is Nothing) Then
                RaiseEvent procCDCDataForExportRowDeleting(Me, New procCDCDataForExportRowChangeEvent(CType(e.Row,procCDCDataForExportRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocCDCDataForExportRow(ByVal row As procCDCDataForExportRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCDC = New dsCDC()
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
            attribute2.FixedValue = "procCDCDataForExportDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procCDCDataForExportRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As procCDCDataForExportRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procCDCDataForExportRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procCDCDataForExportRow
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class LtFUListDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnid As Global.System.Data.DataColumn

        Private columnFullName As Global.System.Data.DataColumn

        Private columnclue As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "LtFUList"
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
        Public ReadOnly Property FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFullName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property clueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclue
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As LtFUListRow
            Get
                Return CType(Me.Rows(index),LtFUListRow)
            End Get
        End Property

        Public Event LtFUListRowChanging As LtFUListRowChangeEventHandler

        Public Event LtFUListRowChanged As LtFUListRowChangeEventHandler

        Public Event LtFUListRowDeleting As LtFUListRowChangeEventHandler

        Public Event LtFUListRowDeleted As LtFUListRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddLtFUListRow(ByVal row As LtFUListRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddLtFUListRow(ByVal id As Global.System.Guid, ByVal FullName As String, ByVal clue As String) As LtFUListRow
            Dim rowLtFUListRow As LtFUListRow = CType(Me.NewRow,LtFUListRow)
            Dim columnValuesArray() As Object = New Object() {id, FullName, clue}
            rowLtFUListRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowLtFUListRow)
            Return rowLtFUListRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As LtFUListDataTable = CType(MyBase.Clone,LtFUListDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New LtFUListDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnid = MyBase.Columns("id")

            Me.columnFullName = MyBase.Columns("FullName")

            Me.columnclue = MyBase.Columns("clue")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnid)

            Me.columnFullName = New Global.System.Data.DataColumn("FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnFullName)

            Me.columnclue = New Global.System.Data.DataColumn("clue", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnclue)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewLtFUListRow() As LtFUListRow
            Return CType(Me.NewRow,LtFUListRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New LtFUListRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(LtFUListRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.LtFUListRowChangedEvent) Is Nothing) Then
                RaiseEvent LtFUListRowChanged(Me, New LtFUListRowChangeEvent(CType(e.Row,LtFUListRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.LtFUListRowChangingEvent) Is Nothing) Then
                RaiseEvent LtFUListRowChanging(Me, New LtFUListRowChangeEvent(CType(e.Row,LtFUListRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.LtFUListRowDeletedEvent) Is Nothing) Then
                RaiseEvent LtFUListRowDeleted(Me, New LtFUListRowChangeEvent(CType(e.Row,LtFUListRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.LtFUListRowDeletingEvent) Is Nothing) Then
                RaiseEvent LtFUListRowDeleting(Me, New LtFUListRowChangeEvent(CType(e.Row,LtFUListRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveLtFUListRow(ByVal row As LtFUListRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCDC = New dsCDC()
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
            attribute2.FixedValue = "LtFUListDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class LtFUListRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As LtFUListRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As LtFUListRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As LtFUListRow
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Hearing_Loss_TypeDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnLaterality As Global.System.Data.DataColumn

        Private columnEar As Global.System.Data.DataColumn

        Private columnSensSli As Global.System.Data.DataColumn

        Private columnSensMild As Global.System.Data.DataColumn

        Private columnSensMod As Global.System.Data.DataColumn

        Private columnSensModSv As Global.System.Data.DataColumn

        Private columnSensSev As Global.System.Data.DataColumn

        Private columnSensProf As Global.System.Data.DataColumn

        Private columnSensUnknown As Global.System.Data.DataColumn

        Private columnCondSli As Global.System.Data.DataColumn

        Private columnCondMild As Global.System.Data.DataColumn

        Private columnCondMod As Global.System.Data.DataColumn

        Private columnCondMovSv As Global.System.Data.DataColumn

        Private columnCondSev As Global.System.Data.DataColumn

        Private columnCondProf As Global.System.Data.DataColumn

        Private columnCondUnknown As Global.System.Data.DataColumn

        Private columnMixedSli As Global.System.Data.DataColumn

        Private columnMixedMild As Global.System.Data.DataColumn

        Private columnMixedMod As Global.System.Data.DataColumn

        Private columnMixedModSv As Global.System.Data.DataColumn

        Private columnMixedSev As Global.System.Data.DataColumn

        Private columnMixedProf As Global.System.Data.DataColumn

        Private columnMixedUnknown As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Hearing_Loss_Type"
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
        Public ReadOnly Property LateralityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLaterality
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEar
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensSliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensSli
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensMildColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensMild
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensMod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensModSvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensModSv
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensSevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensSev
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensProf
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SensUnknownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSensUnknown
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondSliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondSli
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondMildColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondMild
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondMod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondMovSvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondMovSv
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondSevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondSev
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondProf
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CondUnknownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCondUnknown
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedSliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedSli
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedMildColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedMild
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedModColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedMod
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedModSvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedModSv
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedSevColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedSev
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedProfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedProf
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MixedUnknownColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMixedUnknown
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Hearing_Loss_TypeRow
            Get
                Return CType(Me.Rows(index),Hearing_Loss_TypeRow)
            End Get
        End Property

        Public Event Hearing_Loss_TypeRowChanging As Hearing_Loss_TypeRowChangeEventHandler

        Public Event Hearing_Loss_TypeRowChanged As Hearing_Loss_TypeRowChangeEventHandler

        Public Event Hearing_Loss_TypeRowDeleting As Hearing_Loss_TypeRowChangeEventHandler

        Public Event Hearing_Loss_TypeRowDeleted As Hearing_Loss_TypeRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHearing_Loss_TypeRow(ByVal row As Hearing_Loss_TypeRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHearing_Loss_TypeRow(ByVal Laterality As String, ByVal Ear As String, ByVal SensSli As Long, ByVal SensMild As Long, ByVal SensMod As Long, ByVal SensModSv As Long, ByVal SensSev As Long, ByVal SensProf As Long, ByVal SensUnknown As Long, ByVal CondSli As Long, ByVal CondMild As Long, ByVal CondMod As Long, ByVal CondMovSv As Long, ByVal CondSev As Long, ByVal CondProf As Long, ByVal CondUnknown As Long, ByVal MixedSli As Long, ByVal MixedMild As Long, ByVal MixedMod As Long, ByVal MixedModSv As Long, ByVal MixedSev As Long, ByVal MixedProf As Long, ByVal MixedUnknown As Long) As Hearing_Loss_TypeRow
            Dim rowHearing_Loss_TypeRow As Hearing_Loss_TypeRow = CType(Me.NewRow,Hearing_Loss_TypeRow)
            Dim columnValuesArray() As Object = New Object() {Laterality, Ear, SensSli, SensMild, SensMod, SensModSv, SensSev, SensProf, SensUnknown, CondSli, CondMild, CondMod, CondMovSv, CondSev, CondProf, CondUnknown, MixedSli, MixedMild, MixedMod, MixedModSv, MixedSev, MixedProf, MixedUnknown}
            rowHearing_Loss_TypeRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHearing_Loss_TypeRow)
            Return rowHearing_Loss_TypeRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Hearing_Loss_TypeDataTable = CType(MyBase.Clone,Hearing_Loss_TypeDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Hearing_Loss_TypeDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnLaterality = MyBase.Columns("Laterality")

            Me.columnEar = MyBase.Columns("Ear")

            Me.columnSensSli = MyBase.Columns("SensSli")

            Me.columnSensMild = MyBase.Columns("SensMild")

            Me.columnSensMod = MyBase.Columns("SensMod")

            Me.columnSensModSv = MyBase.Columns("SensModSv")

            Me.columnSensSev = MyBase.Columns("SensSev")

            Me.columnSensProf = MyBase.Columns("SensProf")

            Me.columnSensUnknown = MyBase.Columns("SensUnknown")

            Me.columnCondSli = MyBase.Columns("CondSli")

            Me.columnCondMild = MyBase.Columns("CondMild")

            Me.columnCondMod = MyBase.Columns("CondMod")

            Me.columnCondMovSv = MyBase.Columns("CondMovSv")

            Me.columnCondSev = MyBase.Columns("CondSev")

            Me.columnCondProf = MyBase.Columns("CondProf")

            Me.columnCondUnknown = MyBase.Columns("CondUnknown")

            Me.columnMixedSli = MyBase.Columns("MixedSli")

            Me.columnMixedMild = MyBase.Columns("MixedMild")

            Me.columnMixedMod = MyBase.Columns("MixedMod")

            Me.columnMixedModSv = MyBase.Columns("MixedModSv")

            Me.columnMixedSev = MyBase.Columns("MixedSev")

            Me.columnMixedProf = MyBase.Columns("MixedProf")

            Me.columnMixedUnknown = MyBase.Columns("MixedUnknown")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnLaterality = New Global.System.Data.DataColumn("Laterality", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnLaterality)

            Me.columnEar = New Global.System.Data.DataColumn("Ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnEar)

            Me.columnSensSli = New Global.System.Data.DataColumn("SensSli", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensSli)

            Me.columnSensMild = New Global.System.Data.DataColumn("SensMild", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensMild)

            Me.columnSensMod = New Global.System.Data.DataColumn("SensMod", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensMod)

            Me.columnSensModSv = New Global.System.Data.DataColumn("SensModSv", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensModSv)

            Me.columnSensSev = New Global.System.Data.DataColumn("SensSev", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensSev)

            Me.columnSensProf = New Global.System.Data.DataColumn("SensProf", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensProf)

            Me.columnSensUnknown = New Global.System.Data.DataColumn("SensUnknown", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnSensUnknown)

            Me.columnCondSli = New Global.System.Data.DataColumn("CondSli", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondSli)

            Me.columnCondMild = New Global.System.Data.DataColumn("CondMild", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondMild)

            Me.columnCondMod = New Global.System.Data.DataColumn("CondMod", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondMod)

            Me.columnCondMovSv = New Global.System.Data.DataColumn("CondMovSv", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondMovSv)

            Me.columnCondSev = New Global.System.Data.DataColumn("CondSev", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondSev)

            Me.columnCondProf = New Global.System.Data.DataColumn("CondProf", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondProf)

            Me.columnCondUnknown = New Global.System.Data.DataColumn("CondUnknown", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCondUnknown)

            Me.columnMixedSli = New Global.System.Data.DataColumn("MixedSli", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedSli)

            Me.columnMixedMild = New Global.System.Data.DataColumn("MixedMild", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedMild)

            Me.columnMixedMod = New Global.System.Data.DataColumn("MixedMod", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedMod)

            Me.columnMixedModSv = New Global.System.Data.DataColumn("MixedModSv", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedModSv)

            Me.columnMixedSev = New Global.System.Data.DataColumn("MixedSev", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedSev)

            Me.columnMixedProf = New Global.System.Data.DataColumn("MixedProf", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedProf)

            Me.columnMixedUnknown = New Global.System.Data.DataColumn("MixedUnknown", GetType(Long), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnMixedUnknown)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHearing_Loss_TypeRow() As Hearing_Loss_TypeRow
            Return CType(Me.NewRow,Hearing_Loss_TypeRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Hearing_Loss_TypeRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Hearing_Loss_TypeRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Hearing_Loss_TypeRowChangedEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_TypeRowChanged(Me, New Hearing_Loss_TypeRowChangeEvent(CType(e.Row,Hearing_Loss_TypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Hearing_Loss_TypeRowChangingEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_TypeRowChanging(Me, New Hearing_Loss_TypeRowChangeEvent(CType(e.Row,Hearing_Loss_TypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Hearing_Loss_TypeRowDeletedEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_TypeRowDeleted(Me, New Hearing_Loss_TypeRowChangeEvent(CType(e.Row,Hearing_Loss_TypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Hearing_Loss_TypeRowDeletingEvent) Is Nothing) Then
                RaiseEvent Hearing_Loss_TypeRowDeleting(Me, New Hearing_Loss_TypeRowChangeEvent(CType(e.Row,Hearing_Loss_TypeRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHearing_Loss_TypeRow(ByVal row As Hearing_Loss_TypeRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCDC = New dsCDC()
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
            attribute2.FixedValue = "Hearing_Loss_TypeDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Hearing_Loss_TypeRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As Hearing_Loss_TypeRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Hearing_Loss_TypeRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Hearing_Loss_TypeRow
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

    Partial Public Class DemographicsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Demographics"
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
        Public ReadOnly Property CategoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategory
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Total_Occurrent_BirthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal_Occurrent_Births
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Pass_Before_1MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPass_Before_1Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Not_Pass_Before_1MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNot_Pass_Before_1Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Not_Pass_Between_1And3MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNot_Pass_Between_1And3Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Normal_Hearing_Before_3MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNormal_Hearing_Before_3Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Normal_Hearing_Between_3And6MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNormal_Hearing_Between_3And6Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Hearing_Loss_Id_Before_3MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearing_Loss_Id_Before_3Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Hearing_Loss_Id_Between_3And6MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHearing_Loss_Id_Between_3And6Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PartC_EI_Before_6MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPartC_EI_Before_6Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NonPartC_EI_Before_6MoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNonPartC_EI_Before_6Mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CDCCol11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDCCol11
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CDCCol12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDCCol12
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CDCCol13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDCCol13
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CDCCol14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCDCCol14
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DemographicsRow
            Get
                Return CType(Me.Rows(index),DemographicsRow)
            End Get
        End Property

        Public Event DemographicsRowChanging As DemographicsRowChangeEventHandler

        Public Event DemographicsRowChanged As DemographicsRowChangeEventHandler

        Public Event DemographicsRowDeleting As DemographicsRowChangeEventHandler

        Public Event DemographicsRowDeleted As DemographicsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDemographicsRow(ByVal row As DemographicsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDemographicsRow(ByVal Category As String, ByVal Total_Occurrent_Births As Long, ByVal Pass_Before_1Mo As Long, ByVal Not_Pass_Before_1Mo As Long, ByVal Not_Pass_Between_1And3Mo As Long, ByVal Normal_Hearing_Before_3Mo As Long, ByVal Normal_Hearing_Between_3And6Mo As Long, ByVal Hearing_Loss_Id_Before_3Mo As Long, ByVal Hearing_Loss_Id_Between_3And6Mo As Long, ByVal PartC_EI_Before_6Mo As Long, ByVal NonPartC_EI_Before_6Mo As Long, ByVal CDCCol11 As Long, ByVal CDCCol12 As Long, ByVal CDCCol13 As Long, ByVal CDCCol14 As Long) As DemographicsRow
            Dim rowDemographicsRow As DemographicsRow = CType(Me.NewRow,DemographicsRow)
            Dim columnValuesArray() As Object = New Object() {Category, Total_Occurrent_Births, Pass_Before_1Mo, Not_Pass_Before_1Mo, Not_Pass_Between_1And3Mo, Normal_Hearing_Before_3Mo, Normal_Hearing_Between_3And6Mo, Hearing_Loss_Id_Before_3Mo, Hearing_Loss_Id_Between_3And6Mo, PartC_EI_Before_6Mo, NonPartC_EI_Before_6Mo, CDCCol11, CDCCol12, CDCCol13, CDCCol14}
            rowDemographicsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDemographicsRow)
            Return rowDemographicsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DemographicsDataTable = CType(MyBase.Clone,DemographicsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DemographicsDataTable()
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class DemographicsRow
        Inherits Global.System.Data.DataRow

        Private tableDemographics As DemographicsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDemographics = CType(Me.Table,DemographicsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Category() As String
            Get
                Try
                    Return CType(Me(Me.tableDemographics.CategoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Category' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.CategoryColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Total_Occurrent_Births() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Total_Occurrent_BirthsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Total_Occurrent_Births' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Total_Occurrent_BirthsColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Pass_Before_1Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Pass_Before_1MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Pass_Before_1Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Pass_Before_1MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Not_Pass_Before_1Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Not_Pass_Before_1MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Not_Pass_Before_1Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Not_Pass_Before_1MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Not_Pass_Between_1And3Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Not_Pass_Between_1And3MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Not_Pass_Between_1And3Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Not_Pass_Between_1And3MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Normal_Hearing_Before_3Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Normal_Hearing_Before_3MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Normal_Hearing_Before_3Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Normal_Hearing_Before_3MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Normal_Hearing_Between_3And6Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Normal_Hearing_Between_3And6MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Normal_Hearing_Between_3And6Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Normal_Hearing_Between_3And6MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hearing_Loss_Id_Before_3Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Hearing_Loss_Id_Before_3MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hearing_Loss_Id_Before_3Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Hearing_Loss_Id_Before_3MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Hearing_Loss_Id_Between_3And6Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.Hearing_Loss_Id_Between_3And6MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Hearing_Loss_Id_Between_3And6Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.Hearing_Loss_Id_Between_3And6MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartC_EI_Before_6Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.PartC_EI_Before_6MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartC_EI_Before_6Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.PartC_EI_Before_6MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NonPartC_EI_Before_6Mo() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.NonPartC_EI_Before_6MoColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NonPartC_EI_Before_6Mo' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.NonPartC_EI_Before_6MoColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDCCol11() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.CDCCol11Column),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDCCol11' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.CDCCol11Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDCCol12() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.CDCCol12Column),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDCCol12' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.CDCCol12Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDCCol13() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.CDCCol13Column),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDCCol13' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.CDCCol13Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CDCCol14() As Long
            Get
                Try
                    Return CType(Me(Me.tableDemographics.CDCCol14Column),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CDCCol14' in table 'Demographics' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDemographics.CDCCol14Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCategoryNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.CategoryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCategoryNull()
            Me(Me.tableDemographics.CategoryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotal_Occurrent_BirthsNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Total_Occurrent_BirthsColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotal_Occurrent_BirthsNull()
            Me(Me.tableDemographics.Total_Occurrent_BirthsColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPass_Before_1MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Pass_Before_1MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPass_Before_1MoNull()
            Me(Me.tableDemographics.Pass_Before_1MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNot_Pass_Before_1MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Not_Pass_Before_1MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNot_Pass_Before_1MoNull()
            Me(Me.tableDemographics.Not_Pass_Before_1MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNot_Pass_Between_1And3MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Not_Pass_Between_1And3MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNot_Pass_Between_1And3MoNull()
            Me(Me.tableDemographics.Not_Pass_Between_1And3MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNormal_Hearing_Before_3MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Normal_Hearing_Before_3MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNormal_Hearing_Before_3MoNull()
            Me(Me.tableDemographics.Normal_Hearing_Before_3MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNormal_Hearing_Between_3And6MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Normal_Hearing_Between_3And6MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNormal_Hearing_Between_3And6MoNull()
            Me(Me.tableDemographics.Normal_Hearing_Between_3And6MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHearing_Loss_Id_Before_3MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Hearing_Loss_Id_Before_3MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHearing_Loss_Id_Before_3MoNull()
            Me(Me.tableDemographics.Hearing_Loss_Id_Before_3MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHearing_Loss_Id_Between_3And6MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.Hearing_Loss_Id_Between_3And6MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHearing_Loss_Id_Between_3And6MoNull()
            Me(Me.tableDemographics.Hearing_Loss_Id_Between_3And6MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartC_EI_Before_6MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.PartC_EI_Before_6MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartC_EI_Before_6MoNull()
            Me(Me.tableDemographics.PartC_EI_Before_6MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNonPartC_EI_Before_6MoNull() As Boolean
            Return Me.IsNull(Me.tableDemographics.NonPartC_EI_Before_6MoColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNonPartC_EI_Before_6MoNull()
            Me(Me.tableDemographics.NonPartC_EI_Before_6MoColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDCCol11Null() As Boolean
            Return Me.IsNull(Me.tableDemographics.CDCCol11Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDCCol11Null()
            Me(Me.tableDemographics.CDCCol11Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDCCol12Null() As Boolean
            Return Me.IsNull(Me.tableDemographics.CDCCol12Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDCCol12Null()
            Me(Me.tableDemographics.CDCCol12Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDCCol13Null() As Boolean
            Return Me.IsNull(Me.tableDemographics.CDCCol13Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDCCol13Null()
            Me(Me.tableDemographics.CDCCol13Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCDCCol14Null() As Boolean
            Return Me.IsNull(Me.tableDemographics.CDCCol14Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCDCCol14Null()
            Me(Me.tableDemographics.CDCCol14Column) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class DemographicsRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As DemographicsRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As DemographicsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As DemographicsRow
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class criteriaRow
        Inherits Global.System.Data.DataRow

        Private tablecriteria As criteriaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecriteria = CType(Me.Table,criteriaDataTable)
        End Sub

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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property criteriaValue() As String
            Get
                Try
                    Return CType(Me(Me.tablecriteria.criteriaValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'criteriaValue' in table 'criteria' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecriteria.criteriaValueColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriteriaNameNull() As Boolean
            Return Me.IsNull(Me.tablecriteria.criteriaNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriteriaNameNull()
            Me(Me.tablecriteria.criteriaNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscriteriaValueNull() As Boolean
            Return Me.IsNull(Me.tablecriteria.criteriaValueColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriteriaValueNull()
            Me(Me.tablecriteria.criteriaValueColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class criteriaRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As criteriaRow

        Private eventAction As Global.System.Data.DataRowAction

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

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub Hearing_Loss_CountsRowChangeEventHandler(ByVal sender As Object, ByVal e As Hearing_Loss_CountsRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub procCDCDataForExportRowChangeEventHandler(ByVal sender As Object, ByVal e As procCDCDataForExportRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub LtFUListRowChangeEventHandler(ByVal sender As Object, ByVal e As LtFUListRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub Hearing_Loss_TypeRowChangeEventHandler(ByVal sender As Object, ByVal e As Hearing_Loss_TypeRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub DemographicsRowChangeEventHandler(ByVal sender As Object, ByVal e As DemographicsRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub criteriaRowChangeEventHandler(ByVal sender As Object, ByVal e As criteriaRowChangeEvent)

End Class
