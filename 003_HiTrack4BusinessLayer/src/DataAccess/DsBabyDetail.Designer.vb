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
 Global.System.Xml.Serialization.XmlRootAttribute("DsBabyDetail"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class DsBabyDetail
    Inherits Global.HiTrack_4.BusinessLayer.BaseDataSet

    Private tableprocBabyDetailSelect As procBabyDetailSelectDataTable
    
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
            If (Not (ds.Tables("procBabyDetailSelect")) Is Nothing) Then
                MyBase.Tables.Add(New procBabyDetailSelectDataTable(ds.Tables("procBabyDetailSelect")))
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
    Public ReadOnly Property procBabyDetailSelect() As procBabyDetailSelectDataTable
        Get
            Return Me.tableprocBabyDetailSelect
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
        Dim cln As DsBabyDetail = CType(MyBase.Clone,DsBabyDetail)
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
            If (Not (ds.Tables("procBabyDetailSelect")) Is Nothing) Then
                MyBase.Tables.Add(New procBabyDetailSelectDataTable(ds.Tables("procBabyDetailSelect")))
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
        Me.tableprocBabyDetailSelect = CType(MyBase.Tables("procBabyDetailSelect"),procBabyDetailSelectDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocBabyDetailSelect) Is Nothing) Then
                Me.tableprocBabyDetailSelect.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsBabyDetail"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsBabyDetail.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableprocBabyDetailSelect = New procBabyDetailSelectDataTable()
        MyBase.Tables.Add(Me.tableprocBabyDetailSelect)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocBabyDetailSelect() As Boolean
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
        Dim ds As DsBabyDetail = New DsBabyDetail()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub procBabyDetailSelectRowChangeEventHandler(ByVal sender As Object, ByVal e As procBabyDetailSelectRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class procBabyDetailSelectDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columntotal_days_in_any_nicu As Global.System.Data.DataColumn
        
        Private columncurrent_location As Global.System.Data.DataColumn
        
        Private columnparent_screening_consent As Global.System.Data.DataColumn
        
        Private columnparent_data_sharing_consent As Global.System.Data.DataColumn
        
        Private columnbaby_state As Global.System.Data.DataColumn
        
        Private columnresponsible_facility As Global.System.Data.DataColumn
        
        Private columnprotocol_id As Global.System.Data.DataColumn
        
        Private columnlast_name As Global.System.Data.DataColumn
        
        Private columnfirst_name As Global.System.Data.DataColumn
        
        Private columnmiddle_names As Global.System.Data.DataColumn
        
        Private columndeceased As Global.System.Data.DataColumn
        
        Private columngender As Global.System.Data.DataColumn
        
        Private columnIDNumber As Global.System.Data.DataColumn
        
        Private columnbirth_datetime As Global.System.Data.DataColumn
        
        Private columngestation_period As Global.System.Data.DataColumn
        
        Private columnbrn As Global.System.Data.DataColumn
        
        Private columnweight As Global.System.Data.DataColumn
        
        Private columnmultiple As Global.System.Data.DataColumn
        
        Private columnbirth_order As Global.System.Data.DataColumn
        
        Private columnbirthing_facility_id As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnfacility_id As Global.System.Data.DataColumn
        
        Private columnbaby_ehdi_stage As Global.System.Data.DataColumn
        
        Private columntracking_status As Global.System.Data.DataColumn
        
        Private columntstatus_change_datetime As Global.System.Data.DataColumn
        
        Private columnmed_id_info As Global.System.Data.DataColumn
        
        Private columndeceased_date_dy As Global.System.Data.DataColumn
        
        Private columndeceased_date_mo As Global.System.Data.DataColumn
        
        Private columndeceased_date_yr As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procBabyDetailSelect"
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
        Public ReadOnly Property nursery_level_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_level_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property total_days_in_any_nicuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_days_in_any_nicu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property current_locationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncurrent_location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property parent_screening_consentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent_screening_consent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property parent_data_sharing_consentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent_data_sharing_consent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_state
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property responsible_facilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresponsible_facility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property protocol_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprotocol_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlast_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfirst_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property middle_namesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiddle_names
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deceasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property genderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property gestation_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngestation_period
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property brnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property weightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property multipleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmultiple
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birth_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property birthing_facility_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirthing_facility_id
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
        Public ReadOnly Property facility_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_ehdi_stageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_ehdi_stage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tracking_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntracking_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tstatus_change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntstatus_change_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property med_id_infoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmed_id_info
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deceased_date_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deceased_date_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_mo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deceased_date_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_yr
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As procBabyDetailSelectRow
            Get
                Return CType(Me.Rows(index),procBabyDetailSelectRow)
            End Get
        End Property
        
        Public Event procBabyDetailSelectRowChanging As procBabyDetailSelectRowChangeEventHandler
        
        Public Event procBabyDetailSelectRowChanged As procBabyDetailSelectRowChangeEventHandler
        
        Public Event procBabyDetailSelectRowDeleting As procBabyDetailSelectRowChangeEventHandler
        
        Public Event procBabyDetailSelectRowDeleted As procBabyDetailSelectRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddprocBabyDetailSelectRow(ByVal row As procBabyDetailSelectRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddprocBabyDetailSelectRow( _
                    ByVal id As System.Guid,  _
                    ByVal nursery_level_code As System.Guid,  _
                    ByVal total_days_in_any_nicu As Byte,  _
                    ByVal current_location As String,  _
                    ByVal parent_screening_consent As String,  _
                    ByVal parent_data_sharing_consent As String,  _
                    ByVal baby_state As System.Guid,  _
                    ByVal responsible_facility As System.Guid,  _
                    ByVal protocol_id As System.Guid,  _
                    ByVal last_name As String,  _
                    ByVal first_name As String,  _
                    ByVal middle_names As String,  _
                    ByVal deceased As String,  _
                    ByVal gender As String,  _
                    ByVal IDNumber As String,  _
                    ByVal birth_datetime As Date,  _
                    ByVal gestation_period As Byte,  _
                    ByVal brn As String,  _
                    ByVal weight As Short,  _
                    ByVal multiple As String,  _
                    ByVal birth_order As Byte,  _
                    ByVal birthing_facility_id As System.Guid,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal facility_id As System.Guid,  _
                    ByVal baby_ehdi_stage As System.Guid,  _
                    ByVal tracking_status As System.Guid,  _
                    ByVal tstatus_change_datetime As Date,  _
                    ByVal med_id_info As String,  _
                    ByVal deceased_date_dy As Byte,  _
                    ByVal deceased_date_mo As Byte,  _
                    ByVal deceased_date_yr As Integer) As procBabyDetailSelectRow
            Dim rowprocBabyDetailSelectRow As procBabyDetailSelectRow = CType(Me.NewRow,procBabyDetailSelectRow)
            Dim columnValuesArray() As Object = New Object() {id, nursery_level_code, total_days_in_any_nicu, current_location, parent_screening_consent, parent_data_sharing_consent, baby_state, responsible_facility, protocol_id, last_name, first_name, middle_names, deceased, gender, IDNumber, birth_datetime, gestation_period, brn, weight, multiple, birth_order, birthing_facility_id, change_datetime, change_user_id, facility_id, baby_ehdi_stage, tracking_status, tstatus_change_datetime, med_id_info, deceased_date_dy, deceased_date_mo, deceased_date_yr}
            rowprocBabyDetailSelectRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowprocBabyDetailSelectRow)
            Return rowprocBabyDetailSelectRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As procBabyDetailSelectRow
            Return CType(Me.Rows.Find(New Object() {id}),procBabyDetailSelectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As procBabyDetailSelectDataTable = CType(MyBase.Clone,procBabyDetailSelectDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New procBabyDetailSelectDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnnursery_level_code = MyBase.Columns("nursery_level_code")
            Me.columntotal_days_in_any_nicu = MyBase.Columns("total_days_in_any_nicu")
            Me.columncurrent_location = MyBase.Columns("current_location")
            Me.columnparent_screening_consent = MyBase.Columns("parent_screening_consent")
            Me.columnparent_data_sharing_consent = MyBase.Columns("parent_data_sharing_consent")
            Me.columnbaby_state = MyBase.Columns("baby_state")
            Me.columnresponsible_facility = MyBase.Columns("responsible_facility")
            Me.columnprotocol_id = MyBase.Columns("protocol_id")
            Me.columnlast_name = MyBase.Columns("last_name")
            Me.columnfirst_name = MyBase.Columns("first_name")
            Me.columnmiddle_names = MyBase.Columns("middle_names")
            Me.columndeceased = MyBase.Columns("deceased")
            Me.columngender = MyBase.Columns("gender")
            Me.columnIDNumber = MyBase.Columns("IDNumber")
            Me.columnbirth_datetime = MyBase.Columns("birth_datetime")
            Me.columngestation_period = MyBase.Columns("gestation_period")
            Me.columnbrn = MyBase.Columns("brn")
            Me.columnweight = MyBase.Columns("weight")
            Me.columnmultiple = MyBase.Columns("multiple")
            Me.columnbirth_order = MyBase.Columns("birth_order")
            Me.columnbirthing_facility_id = MyBase.Columns("birthing_facility_id")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnfacility_id = MyBase.Columns("facility_id")
            Me.columnbaby_ehdi_stage = MyBase.Columns("baby_ehdi_stage")
            Me.columntracking_status = MyBase.Columns("tracking_status")
            Me.columntstatus_change_datetime = MyBase.Columns("tstatus_change_datetime")
            Me.columnmed_id_info = MyBase.Columns("med_id_info")
            Me.columndeceased_date_dy = MyBase.Columns("deceased_date_dy")
            Me.columndeceased_date_mo = MyBase.Columns("deceased_date_mo")
            Me.columndeceased_date_yr = MyBase.Columns("deceased_date_yr")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columntotal_days_in_any_nicu = New Global.System.Data.DataColumn("total_days_in_any_nicu", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_days_in_any_nicu)
            Me.columncurrent_location = New Global.System.Data.DataColumn("current_location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncurrent_location)
            Me.columnparent_screening_consent = New Global.System.Data.DataColumn("parent_screening_consent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_screening_consent)
            Me.columnparent_data_sharing_consent = New Global.System.Data.DataColumn("parent_data_sharing_consent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_data_sharing_consent)
            Me.columnbaby_state = New Global.System.Data.DataColumn("baby_state", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_state)
            Me.columnresponsible_facility = New Global.System.Data.DataColumn("responsible_facility", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresponsible_facility)
            Me.columnprotocol_id = New Global.System.Data.DataColumn("protocol_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprotocol_id)
            Me.columnlast_name = New Global.System.Data.DataColumn("last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlast_name)
            Me.columnfirst_name = New Global.System.Data.DataColumn("first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfirst_name)
            Me.columnmiddle_names = New Global.System.Data.DataColumn("middle_names", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiddle_names)
            Me.columndeceased = New Global.System.Data.DataColumn("deceased", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased)
            Me.columngender = New Global.System.Data.DataColumn("gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngender)
            Me.columnIDNumber = New Global.System.Data.DataColumn("IDNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNumber)
            Me.columnbirth_datetime = New Global.System.Data.DataColumn("birth_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_datetime)
            Me.columngestation_period = New Global.System.Data.DataColumn("gestation_period", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngestation_period)
            Me.columnbrn = New Global.System.Data.DataColumn("brn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrn)
            Me.columnweight = New Global.System.Data.DataColumn("weight", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweight)
            Me.columnmultiple = New Global.System.Data.DataColumn("multiple", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmultiple)
            Me.columnbirth_order = New Global.System.Data.DataColumn("birth_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_order)
            Me.columnbirthing_facility_id = New Global.System.Data.DataColumn("birthing_facility_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirthing_facility_id)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnfacility_id = New Global.System.Data.DataColumn("facility_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_id)
            Me.columnbaby_ehdi_stage = New Global.System.Data.DataColumn("baby_ehdi_stage", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_ehdi_stage)
            Me.columntracking_status = New Global.System.Data.DataColumn("tracking_status", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntracking_status)
            Me.columntstatus_change_datetime = New Global.System.Data.DataColumn("tstatus_change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntstatus_change_datetime)
            Me.columnmed_id_info = New Global.System.Data.DataColumn("med_id_info", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmed_id_info)
            Me.columndeceased_date_dy = New Global.System.Data.DataColumn("deceased_date_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_dy)
            Me.columndeceased_date_mo = New Global.System.Data.DataColumn("deceased_date_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_mo)
            Me.columndeceased_date_yr = New Global.System.Data.DataColumn("deceased_date_yr", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_yr)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnparent_screening_consent.AllowDBNull = false
            Me.columnparent_data_sharing_consent.AllowDBNull = false
            Me.columnbaby_state.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewprocBabyDetailSelectRow() As procBabyDetailSelectRow
            Return CType(Me.NewRow,procBabyDetailSelectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New procBabyDetailSelectRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(procBabyDetailSelectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.procBabyDetailSelectRowChangedEvent) Is Nothing) Then
                RaiseEvent procBabyDetailSelectRowChanged(Me, New procBabyDetailSelectRowChangeEvent(CType(e.Row,procBabyDetailSelectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.procBabyDetailSelectRowChangingEvent) Is Nothing) Then
                RaiseEvent procBabyDetailSelectRowChanging(Me, New procBabyDetailSelectRowChangeEvent(CType(e.Row,procBabyDetailSelectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.procBabyDetailSelectRowDeletedEvent) Is Nothing) Then
                RaiseEvent procBabyDetailSelectRowDeleted(Me, New procBabyDetailSelectRowChangeEvent(CType(e.Row,procBabyDetailSelectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.procBabyDetailSelectRowDeletingEvent) Is Nothing) Then
                RaiseEvent procBabyDetailSelectRowDeleting(Me, New procBabyDetailSelectRowChangeEvent(CType(e.Row,procBabyDetailSelectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveprocBabyDetailSelectRow(ByVal row As procBabyDetailSelectRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsBabyDetail = New DsBabyDetail()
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
            attribute2.FixedValue = "procBabyDetailSelectDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class procBabyDetailSelectRow
        Inherits Global.System.Data.DataRow
        
        Private tableprocBabyDetailSelect As procBabyDetailSelectDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableprocBabyDetailSelect = CType(Me.Table,procBabyDetailSelectDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableprocBabyDetailSelect.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property nursery_level_code() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.nursery_level_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'nursery_level_code' in table 'procBabyDetailSelect' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.nursery_level_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property total_days_in_any_nicu() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.total_days_in_any_nicuColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'total_days_in_any_nicu' in table 'procBabyDetailSelect' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.total_days_in_any_nicuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property current_location() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.current_locationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'current_location' in table 'procBabyDetailSelect' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.current_locationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parent_screening_consent() As String
            Get
                Return CType(Me(Me.tableprocBabyDetailSelect.parent_screening_consentColumn),String)
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.parent_screening_consentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property parent_data_sharing_consent() As String
            Get
                Return CType(Me(Me.tableprocBabyDetailSelect.parent_data_sharing_consentColumn),String)
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.parent_data_sharing_consentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_state() As System.Guid
            Get
                Return CType(Me(Me.tableprocBabyDetailSelect.baby_stateColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.baby_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property responsible_facility() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.responsible_facilityColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'responsible_facility' in table 'procBabyDetailSelect' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.responsible_facilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property protocol_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.protocol_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'protocol_id' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.protocol_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property last_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'last_name' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'first_name' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property middle_names() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.middle_namesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'middle_names' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.middle_namesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deceased() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.deceasedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.deceasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property gender() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.genderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gender' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.genderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IDNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.IDNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IDNumber' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.IDNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.birth_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_datetime' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.birth_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property gestation_period() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.gestation_periodColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'gestation_period' in table 'procBabyDetailSelect' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.gestation_periodColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property brn() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.brnColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'brn' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.brnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property weight() As Short
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.weightColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'weight' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.weightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property multiple() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.multipleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'multiple' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.multipleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birth_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.birth_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birth_order' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.birth_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property birthing_facility_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.birthing_facility_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'birthing_facility_id' in table 'procBabyDetailSelect' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.birthing_facility_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property facility_id() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.facility_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'facility_id' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.facility_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_ehdi_stage() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.baby_ehdi_stageColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'baby_ehdi_stage' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.baby_ehdi_stageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tracking_status() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.tracking_statusColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tracking_status' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.tracking_statusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tstatus_change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.tstatus_change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tstatus_change_datetime' in table 'procBabyDetailSelect' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.tstatus_change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property med_id_info() As String
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.med_id_infoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'med_id_info' in table 'procBabyDetailSelect' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.med_id_infoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deceased_date_dy() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.deceased_date_dyColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_dy' in table 'procBabyDetailSelect' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.deceased_date_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deceased_date_mo() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.deceased_date_moColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_mo' in table 'procBabyDetailSelect' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.deceased_date_moColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deceased_date_yr() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableprocBabyDetailSelect.deceased_date_yrColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_yr' in table 'procBabyDetailSelect' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableprocBabyDetailSelect.deceased_date_yrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnursery_level_codeNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.nursery_level_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnursery_level_codeNull()
            Me(Me.tableprocBabyDetailSelect.nursery_level_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istotal_days_in_any_nicuNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.total_days_in_any_nicuColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settotal_days_in_any_nicuNull()
            Me(Me.tableprocBabyDetailSelect.total_days_in_any_nicuColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscurrent_locationNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.current_locationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcurrent_locationNull()
            Me(Me.tableprocBabyDetailSelect.current_locationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isresponsible_facilityNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.responsible_facilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setresponsible_facilityNull()
            Me(Me.tableprocBabyDetailSelect.responsible_facilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isprotocol_idNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.protocol_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setprotocol_idNull()
            Me(Me.tableprocBabyDetailSelect.protocol_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Islast_nameNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.last_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setlast_nameNull()
            Me(Me.tableprocBabyDetailSelect.last_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfirst_nameNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.first_nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfirst_nameNull()
            Me(Me.tableprocBabyDetailSelect.first_nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismiddle_namesNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.middle_namesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmiddle_namesNull()
            Me(Me.tableprocBabyDetailSelect.middle_namesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeceasedNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.deceasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeceasedNull()
            Me(Me.tableprocBabyDetailSelect.deceasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgenderNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.genderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgenderNull()
            Me(Me.tableprocBabyDetailSelect.genderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNumberNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.IDNumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNumberNull()
            Me(Me.tableprocBabyDetailSelect.IDNumberColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.birth_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_datetimeNull()
            Me(Me.tableprocBabyDetailSelect.birth_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isgestation_periodNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.gestation_periodColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setgestation_periodNull()
            Me(Me.tableprocBabyDetailSelect.gestation_periodColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbrnNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.brnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbrnNull()
            Me(Me.tableprocBabyDetailSelect.brnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsweightNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.weightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetweightNull()
            Me(Me.tableprocBabyDetailSelect.weightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmultipleNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.multipleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmultipleNull()
            Me(Me.tableprocBabyDetailSelect.multipleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirth_orderNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.birth_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirth_orderNull()
            Me(Me.tableprocBabyDetailSelect.birth_orderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbirthing_facility_idNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.birthing_facility_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbirthing_facility_idNull()
            Me(Me.tableprocBabyDetailSelect.birthing_facility_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableprocBabyDetailSelect.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableprocBabyDetailSelect.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isfacility_idNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.facility_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setfacility_idNull()
            Me(Me.tableprocBabyDetailSelect.facility_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isbaby_ehdi_stageNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.baby_ehdi_stageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setbaby_ehdi_stageNull()
            Me(Me.tableprocBabyDetailSelect.baby_ehdi_stageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istracking_statusNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.tracking_statusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settracking_statusNull()
            Me(Me.tableprocBabyDetailSelect.tracking_statusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iststatus_change_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.tstatus_change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settstatus_change_datetimeNull()
            Me(Me.tableprocBabyDetailSelect.tstatus_change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismed_id_infoNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.med_id_infoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmed_id_infoNull()
            Me(Me.tableprocBabyDetailSelect.med_id_infoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdeceased_date_dyNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.deceased_date_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdeceased_date_dyNull()
            Me(Me.tableprocBabyDetailSelect.deceased_date_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdeceased_date_moNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.deceased_date_moColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdeceased_date_moNull()
            Me(Me.tableprocBabyDetailSelect.deceased_date_moColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdeceased_date_yrNull() As Boolean
            Return Me.IsNull(Me.tableprocBabyDetailSelect.deceased_date_yrColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdeceased_date_yrNull()
            Me(Me.tableprocBabyDetailSelect.deceased_date_yrColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class procBabyDetailSelectRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As procBabyDetailSelectRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As procBabyDetailSelectRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As procBabyDetailSelectRow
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
