Option Strict Off
Option Explicit On

<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsEarlyIntReport"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsEarlyIntReport
    Inherits Global.System.Data.DataSet

    Private tablecriteria As criteriaDataTable
    Private tableHeader As HeaderDataTable
    Private tableBabyInfo As BabyInfoDataTable
    Private tableEarlyIntervention As EarlyInterventionDataTable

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
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("Header")) Is Nothing) Then
                MyBase.Tables.Add(New HeaderDataTable(ds.Tables("Header")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("EarlyIntervention")) Is Nothing) Then
                MyBase.Tables.Add(New EarlyInterventionDataTable(ds.Tables("EarlyIntervention")))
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
    Public ReadOnly Property criteria() As criteriaDataTable
        Get
            Return Me.tablecriteria
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Header() As HeaderDataTable
        Get
            Return Me.tableHeader
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BabyInfo() As BabyInfoDataTable
        Get
            Return Me.tableBabyInfo
        End Get
    End Property

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EarlyIntervention() As EarlyInterventionDataTable
        Get
            Return Me.tableEarlyIntervention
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
        Dim cln As DsEarlyIntReport = CType(MyBase.Clone,DsEarlyIntReport)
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
            If (Not (ds.Tables("criteria")) Is Nothing) Then
                MyBase.Tables.Add(New criteriaDataTable(ds.Tables("criteria")))
            End If
            If (Not (ds.Tables("Header")) Is Nothing) Then
                MyBase.Tables.Add(New HeaderDataTable(ds.Tables("Header")))
            End If
            If (Not (ds.Tables("BabyInfo")) Is Nothing) Then
                MyBase.Tables.Add(New BabyInfoDataTable(ds.Tables("BabyInfo")))
            End If
            If (Not (ds.Tables("EarlyIntervention")) Is Nothing) Then
                MyBase.Tables.Add(New EarlyInterventionDataTable(ds.Tables("EarlyIntervention")))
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
        Me.tablecriteria = CType(MyBase.Tables("criteria"),criteriaDataTable)
        If (initTable = true) Then
            If (Not (Me.tablecriteria) Is Nothing) Then
                Me.tablecriteria.InitVars
            End If
        End If
        Me.tableHeader = CType(MyBase.Tables("Header"),HeaderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHeader) Is Nothing) Then
                Me.tableHeader.InitVars
            End If
        End If
        Me.tableBabyInfo = CType(MyBase.Tables("BabyInfo"),BabyInfoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBabyInfo) Is Nothing) Then
                Me.tableBabyInfo.InitVars
            End If
        End If
        Me.tableEarlyIntervention = CType(MyBase.Tables("EarlyIntervention"),EarlyInterventionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEarlyIntervention) Is Nothing) Then
                Me.tableEarlyIntervention.InitVars
            End If
        End If
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsEarlyIntReport"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsEarlyIntReport.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablecriteria = New criteriaDataTable()
        MyBase.Tables.Add(Me.tablecriteria)
        Me.tableHeader = New HeaderDataTable()
        MyBase.Tables.Add(Me.tableHeader)
        Me.tableBabyInfo = New BabyInfoDataTable()
        MyBase.Tables.Add(Me.tableBabyInfo)
        Me.tableEarlyIntervention = New EarlyInterventionDataTable()
        MyBase.Tables.Add(Me.tableEarlyIntervention)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializecriteria() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHeader() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBabyInfo() As Boolean
        Return false
    End Function

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEarlyIntervention() As Boolean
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
        Dim ds As DsEarlyIntReport = New DsEarlyIntReport()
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
        Public Function IscriteriaNameNull() As Boolean
            Return Me.IsNull(Me.tablecriteria.criteriaNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcriteriaNameNull()
            Me(Me.tablecriteria.criteriaNameColumn) = Global.System.Convert.DBNull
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

    Partial Public Class HeaderDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEarlyIntReport = New DsEarlyIntReport()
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
            attribute2.FixedValue = "HeaderDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class HeaderRow
        Inherits Global.System.Data.DataRow

        Private tableHeader As HeaderDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHeader = CType(Me.Table,HeaderDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ReportName() As String
            Get
                Try
                    Return CType(Me(Me.tableHeader.ReportNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ReportName' in table 'Header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHeader.ReportNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _date() As String
            Get
                Try
                    Return CType(Me(Me.tableHeader.dateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date' in table 'Header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHeader.dateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FacilityName() As String
            Get
                Try
                    Return CType(Me(Me.tableHeader.FacilityNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FacilityName' in table 'Header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHeader.FacilityNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortByDisplayName() As String
            Get
                Try
                    Return CType(Me(Me.tableHeader.SortByDisplayNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SortByDisplayName' in table 'Header' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHeader.SortByDisplayNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsReportNameNull() As Boolean
            Return Me.IsNull(Me.tableHeader.ReportNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetReportNameNull()
            Me(Me.tableHeader.ReportNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_dateNull() As Boolean
            Return Me.IsNull(Me.tableHeader.dateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_dateNull()
            Me(Me.tableHeader.dateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFacilityNameNull() As Boolean
            Return Me.IsNull(Me.tableHeader.FacilityNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFacilityNameNull()
            Me(Me.tableHeader.FacilityNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortByDisplayNameNull() As Boolean
            Return Me.IsNull(Me.tableHeader.SortByDisplayNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortByDisplayNameNull()
            Me(Me.tableHeader.SortByDisplayNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HeaderRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As HeaderRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As HeaderRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As HeaderRow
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
    Partial Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnOutDate As Global.System.Data.DataColumn

        Private columncontact_baby_id As Global.System.Data.DataColumn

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

        Private columnAge_in_weeks As Global.System.Data.DataColumn

        Private columnPhysician_id As Global.System.Data.DataColumn

        Private columnPhysician_last_name As Global.System.Data.DataColumn

        Private columnPhysician_first_name As Global.System.Data.DataColumn

        Private columnbirth_facility_name As Global.System.Data.DataColumn

        Private columnnursery As Global.System.Data.DataColumn

        Private columnmax_target_datetime As Global.System.Data.DataColumn

        Private columnmax_confirmed_datetime As Global.System.Data.DataColumn

        Private columnmin_target_datetime As Global.System.Data.DataColumn

        Private columnmin_confirmed_datetime As Global.System.Data.DataColumn

        Private columnbaby_name As Global.System.Data.DataColumn

        Private columnbirth_date As Global.System.Data.DataColumn

        Private columnmedical_id As Global.System.Data.DataColumn

        Private columnbirth_facility As Global.System.Data.DataColumn

        Private columnHeadResultIn As Global.System.Data.DataColumn

        Private columnInDate As Global.System.Data.DataColumn

        Private columnHeadResultOut As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BabyInfo"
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
        Public ReadOnly Property OutDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOutDate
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
        Public ReadOnly Property max_target_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_target_datetime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property max_confirmed_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmax_confirmed_datetime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property min_target_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmin_target_datetime
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property min_confirmed_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmin_confirmed_datetime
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_facilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_facility
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultIn
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInDate
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultOut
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BabyInfoRow
            Get
                Return CType(Me.Rows(index),BabyInfoRow)
            End Get
        End Property

        Public Event BabyInfoRowChanging As BabyInfoRowChangeEventHandler

        Public Event BabyInfoRowChanged As BabyInfoRowChangeEventHandler

        Public Event BabyInfoRowDeleting As BabyInfoRowChangeEventHandler

        Public Event BabyInfoRowDeleted As BabyInfoRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyInfoRow(ByVal OutDate As Date, ByVal contact_baby_id As System.Guid, ByVal PC_id As System.Guid, ByVal PC_last_name As String, ByVal PC_first_name As String, ByVal PC_ph_number As String, ByVal PC_line_1 As String, ByVal PC_line_2 As String, ByVal PC_line_3 As String, ByVal PC_city As String, ByVal PC_state As String, ByVal PC_zip As String, ByVal PC_language As String, ByVal Age_in_weeks As Integer, ByVal Physician_id As System.Guid, ByVal Physician_last_name As String, ByVal Physician_first_name As String, ByVal birth_facility_name As String, ByVal nursery As String, ByVal max_target_datetime As Date, ByVal max_confirmed_datetime As Date, ByVal min_target_datetime As Date, ByVal min_confirmed_datetime As Date, ByVal baby_name As String, ByVal birth_date As String, ByVal medical_id As String, ByVal birth_facility As String, ByVal HeadResultIn As String, ByVal InDate As Date, ByVal HeadResultOut As String) As BabyInfoRow
            Dim rowBabyInfoRow As BabyInfoRow = CType(Me.NewRow,BabyInfoRow)
            Dim columnValuesArray() As Object = New Object() {OutDate, contact_baby_id, PC_id, PC_last_name, PC_first_name, PC_ph_number, PC_line_1, PC_line_2, PC_line_3, PC_city, PC_state, PC_zip, PC_language, Age_in_weeks, Physician_id, Physician_last_name, Physician_first_name, birth_facility_name, nursery, max_target_datetime, max_confirmed_datetime, min_target_datetime, min_confirmed_datetime, baby_name, birth_date, medical_id, birth_facility, HeadResultIn, InDate, HeadResultOut}
            rowBabyInfoRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBabyInfoRow)
            Return rowBabyInfoRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BabyInfoDataTable = CType(MyBase.Clone,BabyInfoDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BabyInfoDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnOutDate = MyBase.Columns("OutDate")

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

            Me.columnmax_target_datetime = MyBase.Columns("max_target_datetime")

            Me.columnmax_confirmed_datetime = MyBase.Columns("max_confirmed_datetime")

            Me.columnmin_target_datetime = MyBase.Columns("min_target_datetime")

            Me.columnmin_confirmed_datetime = MyBase.Columns("min_confirmed_datetime")

            Me.columnbaby_name = MyBase.Columns("baby_name")

            Me.columnbirth_date = MyBase.Columns("birth_date")

            Me.columnmedical_id = MyBase.Columns("medical_id")

            Me.columnbirth_facility = MyBase.Columns("birth_facility")

            Me.columnHeadResultIn = MyBase.Columns("HeadResultIn")

            Me.columnInDate = MyBase.Columns("InDate")

            Me.columnHeadResultOut = MyBase.Columns("HeadResultOut")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnOutDate = New Global.System.Data.DataColumn("OutDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnOutDate)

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

            Me.columnmax_target_datetime = New Global.System.Data.DataColumn("max_target_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmax_target_datetime)

            Me.columnmax_confirmed_datetime = New Global.System.Data.DataColumn("max_confirmed_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmax_confirmed_datetime)

            Me.columnmin_target_datetime = New Global.System.Data.DataColumn("min_target_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmin_target_datetime)

            Me.columnmin_confirmed_datetime = New Global.System.Data.DataColumn("min_confirmed_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmin_confirmed_datetime)

            Me.columnbaby_name = New Global.System.Data.DataColumn("baby_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_name)

            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbirth_date)

            Me.columnmedical_id = New Global.System.Data.DataColumn("medical_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmedical_id)

            Me.columnbirth_facility = New Global.System.Data.DataColumn("birth_facility", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbirth_facility)

            Me.columnHeadResultIn = New Global.System.Data.DataColumn("HeadResultIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnHeadResultIn)

            Me.columnInDate = New Global.System.Data.DataColumn("InDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnInDate)

            Me.columnHeadResultOut = New Global.System.Data.DataColumn("HeadResultOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnHeadResultOut)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBabyInfoRow() As BabyInfoRow
            Return CType(Me.NewRow,BabyInfoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BabyInfoRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BabyInfoRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BabyInfoRowChangedEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowChanged(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BabyInfoRowChangingEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowChanging(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BabyInfoRowDeletedEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowDeleted(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BabyInfoRowDeletingEvent) Is Nothing) Then
                RaiseEvent BabyInfoRowDeleting(Me, New BabyInfoRowChangeEvent(CType(e.Row,BabyInfoRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsEarlyIntReport = New DsEarlyIntReport()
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
            attribute2.FixedValue = "BabyInfoDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    Partial Public Class BabyInfoRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBabyInfo = CType(Me.Table,BabyInfoDataTable)
        End Sub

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
                Me(Me.tableBabyInfo.baby_nameColumn) = value
            End Set
        End Property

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
                Me(Me.tableBabyInfo.birth_facilityColumn) = value
            End Set
        End Property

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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableBabyInfo.InDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InDate' in table 'BabyInfo' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyInfo.InDateColumn) = value
            End Set
        End Property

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
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BabyInfoRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As BabyInfoRow

        Private eventAction As Global.System.Data.DataRowAction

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

    Partial Public Class EarlyInterventionDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EarlyIntervention"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class EarlyInterventionRow
        Inherits Global.System.Data.DataRow

        Private tableEarlyIntervention As EarlyInterventionDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEarlyIntervention = CType(Me.Table,EarlyInterventionDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.baby_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.baby_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property with_party_id() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.with_party_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'with_party_id' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.with_party_idColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_enrolled() As Date
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.date_enrolledColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_enrolled' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.date_enrolledColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property service() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.serviceColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'service' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.serviceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property activities() As String
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.activitiesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'activities' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.activitiesColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.statusColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.statusColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property status_date() As Date
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.status_dateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'status_date' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.status_dateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.change_datetimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnrolledWithName() As String
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.EnrolledWithNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnrolledWithName' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.EnrolledWithNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property StatusDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.StatusDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'StatusDesc' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.StatusDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServiceDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.ServiceDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceDesc' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.ServiceDescColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Age_At_Enrollment() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.Age_At_EnrollmentColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Age_At_Enrollment' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.Age_At_EnrollmentColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property private_fund() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEarlyIntervention.private_fundColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'private_fund' in table 'EarlyIntervention' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEarlyIntervention.private_fundColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tableEarlyIntervention.idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_idNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.baby_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_idNull()
            Me(Me.tableEarlyIntervention.baby_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iswith_party_idNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.with_party_idColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setwith_party_idNull()
            Me(Me.tableEarlyIntervention.with_party_idColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_enrolledNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.date_enrolledColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_enrolledNull()
            Me(Me.tableEarlyIntervention.date_enrolledColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsserviceNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.serviceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetserviceNull()
            Me(Me.tableEarlyIntervention.serviceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsactivitiesNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.activitiesColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetactivitiesNull()
            Me(Me.tableEarlyIntervention.activitiesColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsstatusNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.statusColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetstatusNull()
            Me(Me.tableEarlyIntervention.statusColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isstatus_dateNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.status_dateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setstatus_dateNull()
            Me(Me.tableEarlyIntervention.status_dateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.change_datetimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableEarlyIntervention.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnrolledWithNameNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.EnrolledWithNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnrolledWithNameNull()
            Me(Me.tableEarlyIntervention.EnrolledWithNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.StatusDescColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetStatusDescNull()
            Me(Me.tableEarlyIntervention.StatusDescColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServiceDescNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.ServiceDescColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServiceDescNull()
            Me(Me.tableEarlyIntervention.ServiceDescColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAge_At_EnrollmentNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.Age_At_EnrollmentColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAge_At_EnrollmentNull()
            Me(Me.tableEarlyIntervention.Age_At_EnrollmentColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprivate_fundNull() As Boolean
            Return Me.IsNull(Me.tableEarlyIntervention.private_fundColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprivate_fundNull()
            Me(Me.tableEarlyIntervention.private_fundColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class EarlyInterventionRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As EarlyInterventionRow

        Private eventAction As Global.System.Data.DataRowAction

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As EarlyInterventionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As EarlyInterventionRow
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
    Public Delegate Sub criteriaRowChangeEventHandler(ByVal sender As Object, ByVal e As criteriaRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub HeaderRowChangeEventHandler(ByVal sender As Object, ByVal e As HeaderRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub BabyInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As BabyInfoRowChangeEvent)

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Delegate Sub EarlyInterventionRowChangeEventHandler(ByVal sender As Object, ByVal e As EarlyInterventionRowChangeEvent)

End Class
