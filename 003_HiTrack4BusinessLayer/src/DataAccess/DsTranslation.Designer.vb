Namespace DataAccess
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("DsTranslation"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsTranslation
    Inherits BaseDataSet
    
    Private tableData_Translation_Strategy As Data_Translation_StrategyDataTable
    
    Private tableImport_Data_Model As Import_Data_ModelDataTable
    
    Private tableTranslation_Action As Translation_ActionDataTable
    
    Private tableTranslation_Action_Parameter As Translation_Action_ParameterDataTable
    
    Private tableCode_Value_Mapping As Code_Value_MappingDataTable
    
    Private relationImport_Data_ModelData_Translation_Strategy As System.Data.DataRelation
    
    Private relationTranslation_ActionData_Translation_Strategy As System.Data.DataRelation
    
    Private relationTranslation_ActionTranslation_Action_Parameter As System.Data.DataRelation
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Data_Translation_Strategy")) Is Nothing) Then
                MyBase.Tables.Add(New Data_Translation_StrategyDataTable(ds.Tables("Data_Translation_Strategy")))
            End If
            If (Not (ds.Tables("Import_Data_Model")) Is Nothing) Then
                MyBase.Tables.Add(New Import_Data_ModelDataTable(ds.Tables("Import_Data_Model")))
            End If
            If (Not (ds.Tables("Translation_Action")) Is Nothing) Then
                MyBase.Tables.Add(New Translation_ActionDataTable(ds.Tables("Translation_Action")))
            End If
            If (Not (ds.Tables("Translation_Action_Parameter")) Is Nothing) Then
                MyBase.Tables.Add(New Translation_Action_ParameterDataTable(ds.Tables("Translation_Action_Parameter")))
            End If
            If (Not (ds.Tables("Code_Value_Mapping")) Is Nothing) Then
                MyBase.Tables.Add(New Code_Value_MappingDataTable(ds.Tables("Code_Value_Mapping")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Data_Translation_Strategy() As Data_Translation_StrategyDataTable
        Get
            Return Me.tableData_Translation_Strategy
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Import_Data_Model() As Import_Data_ModelDataTable
        Get
            Return Me.tableImport_Data_Model
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Translation_Action() As Translation_ActionDataTable
        Get
            Return Me.tableTranslation_Action
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Translation_Action_Parameter() As Translation_Action_ParameterDataTable
        Get
            Return Me.tableTranslation_Action_Parameter
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Code_Value_Mapping() As Code_Value_MappingDataTable
        Get
            Return Me.tableCode_Value_Mapping
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As DsTranslation = CType(MyBase.Clone,DsTranslation)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Data_Translation_Strategy")) Is Nothing) Then
                MyBase.Tables.Add(New Data_Translation_StrategyDataTable(ds.Tables("Data_Translation_Strategy")))
            End If
            If (Not (ds.Tables("Import_Data_Model")) Is Nothing) Then
                MyBase.Tables.Add(New Import_Data_ModelDataTable(ds.Tables("Import_Data_Model")))
            End If
            If (Not (ds.Tables("Translation_Action")) Is Nothing) Then
                MyBase.Tables.Add(New Translation_ActionDataTable(ds.Tables("Translation_Action")))
            End If
            If (Not (ds.Tables("Translation_Action_Parameter")) Is Nothing) Then
                MyBase.Tables.Add(New Translation_Action_ParameterDataTable(ds.Tables("Translation_Action_Parameter")))
            End If
            If (Not (ds.Tables("Code_Value_Mapping")) Is Nothing) Then
                MyBase.Tables.Add(New Code_Value_MappingDataTable(ds.Tables("Code_Value_Mapping")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableData_Translation_Strategy = CType(MyBase.Tables("Data_Translation_Strategy"),Data_Translation_StrategyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableData_Translation_Strategy) Is Nothing) Then
                Me.tableData_Translation_Strategy.InitVars
            End If
        End If
        Me.tableImport_Data_Model = CType(MyBase.Tables("Import_Data_Model"),Import_Data_ModelDataTable)
        If (initTable = true) Then
            If (Not (Me.tableImport_Data_Model) Is Nothing) Then
                Me.tableImport_Data_Model.InitVars
            End If
        End If
        Me.tableTranslation_Action = CType(MyBase.Tables("Translation_Action"),Translation_ActionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranslation_Action) Is Nothing) Then
                Me.tableTranslation_Action.InitVars
            End If
        End If
        Me.tableTranslation_Action_Parameter = CType(MyBase.Tables("Translation_Action_Parameter"),Translation_Action_ParameterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTranslation_Action_Parameter) Is Nothing) Then
                Me.tableTranslation_Action_Parameter.InitVars
            End If
        End If
        Me.tableCode_Value_Mapping = CType(MyBase.Tables("Code_Value_Mapping"),Code_Value_MappingDataTable)
        If (initTable = true) Then
            If (Not (Me.tableCode_Value_Mapping) Is Nothing) Then
                Me.tableCode_Value_Mapping.InitVars
            End If
        End If
        Me.relationImport_Data_ModelData_Translation_Strategy = Me.Relations("Import_Data_ModelData_Translation_Strategy")
        Me.relationTranslation_ActionData_Translation_Strategy = Me.Relations("Translation_ActionData_Translation_Strategy")
        Me.relationTranslation_ActionTranslation_Action_Parameter = Me.Relations("Translation_ActionTranslation_Action_Parameter")
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsTranslation"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsTranslation.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-GB")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableData_Translation_Strategy = New Data_Translation_StrategyDataTable()
        MyBase.Tables.Add(Me.tableData_Translation_Strategy)
        Me.tableImport_Data_Model = New Import_Data_ModelDataTable()
        MyBase.Tables.Add(Me.tableImport_Data_Model)
        Me.tableTranslation_Action = New Translation_ActionDataTable()
        MyBase.Tables.Add(Me.tableTranslation_Action)
        Me.tableTranslation_Action_Parameter = New Translation_Action_ParameterDataTable()
        MyBase.Tables.Add(Me.tableTranslation_Action_Parameter)
        Me.tableCode_Value_Mapping = New Code_Value_MappingDataTable()
        MyBase.Tables.Add(Me.tableCode_Value_Mapping)
        Dim fkc As System.Data.ForeignKeyConstraint
        fkc = New System.Data.ForeignKeyConstraint("Import_Data_ModelData_Translation_Strategy", New System.Data.DataColumn() {Me.tableImport_Data_Model.IDColumn}, New System.Data.DataColumn() {Me.tableData_Translation_Strategy.for_data_modelColumn})
        Me.tableData_Translation_Strategy.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("Translation_ActionData_Translation_Strategy", New System.Data.DataColumn() {Me.tableTranslation_Action.IDColumn}, New System.Data.DataColumn() {Me.tableData_Translation_Strategy.starting_actionColumn})
        Me.tableData_Translation_Strategy.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New System.Data.ForeignKeyConstraint("Translation_ActionTranslation_Action_Parameter", New System.Data.DataColumn() {Me.tableTranslation_Action.IDColumn}, New System.Data.DataColumn() {Me.tableTranslation_Action_Parameter.Action_IDColumn})
        Me.tableTranslation_Action_Parameter.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        Me.relationImport_Data_ModelData_Translation_Strategy = New System.Data.DataRelation("Import_Data_ModelData_Translation_Strategy", New System.Data.DataColumn() {Me.tableImport_Data_Model.IDColumn}, New System.Data.DataColumn() {Me.tableData_Translation_Strategy.for_data_modelColumn}, false)
        Me.Relations.Add(Me.relationImport_Data_ModelData_Translation_Strategy)
        Me.relationTranslation_ActionData_Translation_Strategy = New System.Data.DataRelation("Translation_ActionData_Translation_Strategy", New System.Data.DataColumn() {Me.tableTranslation_Action.IDColumn}, New System.Data.DataColumn() {Me.tableData_Translation_Strategy.starting_actionColumn}, false)
        Me.Relations.Add(Me.relationTranslation_ActionData_Translation_Strategy)
        Me.relationTranslation_ActionTranslation_Action_Parameter = New System.Data.DataRelation("Translation_ActionTranslation_Action_Parameter", New System.Data.DataColumn() {Me.tableTranslation_Action.IDColumn}, New System.Data.DataColumn() {Me.tableTranslation_Action_Parameter.Action_IDColumn}, false)
        Me.Relations.Add(Me.relationTranslation_ActionTranslation_Action_Parameter)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeData_Translation_Strategy() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeImport_Data_Model() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTranslation_Action() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTranslation_Action_Parameter() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeCode_Value_Mapping() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsTranslation = New DsTranslation()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub Data_Translation_StrategyRowChangeEventHandler(ByVal sender As Object, ByVal e As Data_Translation_StrategyRowChangeEvent)
    
    Public Delegate Sub Import_Data_ModelRowChangeEventHandler(ByVal sender As Object, ByVal e As Import_Data_ModelRowChangeEvent)
    
    Public Delegate Sub Translation_ActionRowChangeEventHandler(ByVal sender As Object, ByVal e As Translation_ActionRowChangeEvent)
    
    Public Delegate Sub Translation_Action_ParameterRowChangeEventHandler(ByVal sender As Object, ByVal e As Translation_Action_ParameterRowChangeEvent)
    
    Public Delegate Sub Code_Value_MappingRowChangeEventHandler(ByVal sender As Object, ByVal e As Code_Value_MappingRowChangeEvent)
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Data_Translation_StrategyDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As System.Data.DataColumn
        
        Private columnfor_data_model As System.Data.DataColumn
        
        Private columnstarting_action As System.Data.DataColumn
        
        Private columndate_obsoleted As System.Data.DataColumn
        
        Private columnprecedence As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Data_Translation_Strategy"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property for_data_modelColumn() As System.Data.DataColumn
            Get
                Return Me.columnfor_data_model
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property starting_actionColumn() As System.Data.DataColumn
            Get
                Return Me.columnstarting_action
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_obsoletedColumn() As System.Data.DataColumn
            Get
                Return Me.columndate_obsoleted
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property precedenceColumn() As System.Data.DataColumn
            Get
                Return Me.columnprecedence
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Data_Translation_StrategyRow
            Get
                Return CType(Me.Rows(index),Data_Translation_StrategyRow)
            End Get
        End Property
        
        Public Event Data_Translation_StrategyRowChanging As Data_Translation_StrategyRowChangeEventHandler
        
        Public Event Data_Translation_StrategyRowChanged As Data_Translation_StrategyRowChangeEventHandler
        
        Public Event Data_Translation_StrategyRowDeleting As Data_Translation_StrategyRowChangeEventHandler
        
        Public Event Data_Translation_StrategyRowDeleted As Data_Translation_StrategyRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddData_Translation_StrategyRow(ByVal row As Data_Translation_StrategyRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddData_Translation_StrategyRow(ByVal ID As Integer, ByVal parentImport_Data_ModelRowByImport_Data_ModelData_Translation_Strategy As Import_Data_ModelRow, ByVal parentTranslation_ActionRowByTranslation_ActionData_Translation_Strategy As Translation_ActionRow, ByVal date_obsoleted As Date, ByVal precedence As Integer) As Data_Translation_StrategyRow
            Dim rowData_Translation_StrategyRow As Data_Translation_StrategyRow = CType(Me.NewRow,Data_Translation_StrategyRow)
            rowData_Translation_StrategyRow.ItemArray = New Object() {ID, parentImport_Data_ModelRowByImport_Data_ModelData_Translation_Strategy(0), parentTranslation_ActionRowByTranslation_ActionData_Translation_Strategy(0), date_obsoleted, precedence}
            Me.Rows.Add(rowData_Translation_StrategyRow)
            Return rowData_Translation_StrategyRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Data_Translation_StrategyRow
            Return CType(Me.Rows.Find(New Object() {ID}),Data_Translation_StrategyRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As Data_Translation_StrategyDataTable = CType(MyBase.Clone,Data_Translation_StrategyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New Data_Translation_StrategyDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnfor_data_model = MyBase.Columns("for_data_model")
            Me.columnstarting_action = MyBase.Columns("starting_action")
            Me.columndate_obsoleted = MyBase.Columns("date_obsoleted")
            Me.columnprecedence = MyBase.Columns("precedence")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnfor_data_model = New System.Data.DataColumn("for_data_model", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfor_data_model)
            Me.columnstarting_action = New System.Data.DataColumn("starting_action", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstarting_action)
            Me.columndate_obsoleted = New System.Data.DataColumn("date_obsoleted", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_obsoleted)
            Me.columnprecedence = New System.Data.DataColumn("precedence", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprecedence)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnfor_data_model.AllowDBNull = false
            Me.columnstarting_action.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewData_Translation_StrategyRow() As Data_Translation_StrategyRow
            Return CType(Me.NewRow,Data_Translation_StrategyRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New Data_Translation_StrategyRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Data_Translation_StrategyRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Data_Translation_StrategyRowChanged(Me, New Data_Translation_StrategyRowChangeEvent(CType(e.Row,Data_Translation_StrategyRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Data_Translation_StrategyRowChanging(Me, New Data_Translation_StrategyRowChangeEvent(CType(e.Row,Data_Translation_StrategyRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Data_Translation_StrategyRowDeleted(Me, New Data_Translation_StrategyRowChangeEvent(CType(e.Row,Data_Translation_StrategyRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Data_Translation_StrategyRowDeleting(Me, New Data_Translation_StrategyRowChangeEvent(CType(e.Row,Data_Translation_StrategyRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveData_Translation_StrategyRow(ByVal row As Data_Translation_StrategyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTranslation = New DsTranslation()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Data_Translation_StrategyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Import_Data_ModelDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As System.Data.DataColumn
        
        Private columnModel_Name As System.Data.DataColumn
        
        Private columnModel_Version As System.Data.DataColumn
        
        Private columnSchemaFilePath As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Import_Data_Model"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Model_NameColumn() As System.Data.DataColumn
            Get
                Return Me.columnModel_Name
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Model_VersionColumn() As System.Data.DataColumn
            Get
                Return Me.columnModel_Version
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SchemaFilePathColumn() As System.Data.DataColumn
            Get
                Return Me.columnSchemaFilePath
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Import_Data_ModelRow
            Get
                Return CType(Me.Rows(index),Import_Data_ModelRow)
            End Get
        End Property
        
        Public Event Import_Data_ModelRowChanging As Import_Data_ModelRowChangeEventHandler
        
        Public Event Import_Data_ModelRowChanged As Import_Data_ModelRowChangeEventHandler
        
        Public Event Import_Data_ModelRowDeleting As Import_Data_ModelRowChangeEventHandler
        
        Public Event Import_Data_ModelRowDeleted As Import_Data_ModelRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddImport_Data_ModelRow(ByVal row As Import_Data_ModelRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddImport_Data_ModelRow(ByVal ID As Integer, ByVal Model_Name As String, ByVal Model_Version As String, ByVal SchemaFilePath As String) As Import_Data_ModelRow
            Dim rowImport_Data_ModelRow As Import_Data_ModelRow = CType(Me.NewRow,Import_Data_ModelRow)
            rowImport_Data_ModelRow.ItemArray = New Object() {ID, Model_Name, Model_Version, SchemaFilePath}
            Me.Rows.Add(rowImport_Data_ModelRow)
            Return rowImport_Data_ModelRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Import_Data_ModelRow
            Return CType(Me.Rows.Find(New Object() {ID}),Import_Data_ModelRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As Import_Data_ModelDataTable = CType(MyBase.Clone,Import_Data_ModelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New Import_Data_ModelDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnModel_Name = MyBase.Columns("Model_Name")
            Me.columnModel_Version = MyBase.Columns("Model_Version")
            Me.columnSchemaFilePath = MyBase.Columns("SchemaFilePath")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnModel_Name = New System.Data.DataColumn("Model_Name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel_Name)
            Me.columnModel_Version = New System.Data.DataColumn("Model_Version", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModel_Version)
            Me.columnSchemaFilePath = New System.Data.DataColumn("SchemaFilePath", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSchemaFilePath)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnModel_Name.AllowDBNull = false
            Me.columnModel_Version.AllowDBNull = false
            Me.columnSchemaFilePath.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewImport_Data_ModelRow() As Import_Data_ModelRow
            Return CType(Me.NewRow,Import_Data_ModelRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New Import_Data_ModelRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Import_Data_ModelRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Import_Data_ModelRowChanged(Me, New Import_Data_ModelRowChangeEvent(CType(e.Row,Import_Data_ModelRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Import_Data_ModelRowChanging(Me, New Import_Data_ModelRowChangeEvent(CType(e.Row,Import_Data_ModelRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Import_Data_ModelRowDeleted(Me, New Import_Data_ModelRowChangeEvent(CType(e.Row,Import_Data_ModelRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Import_Data_ModelRowDeleting(Me, New Import_Data_ModelRowChangeEvent(CType(e.Row,Import_Data_ModelRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveImport_Data_ModelRow(ByVal row As Import_Data_ModelRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTranslation = New DsTranslation()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Import_Data_ModelDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Translation_ActionDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As System.Data.DataColumn
        
        Private columnAction_Name As System.Data.DataColumn
        
        Private columnParent_Action_ID As System.Data.DataColumn
        
        Private columnIterative_INIT_EXPR As System.Data.DataColumn
        
        Private columnIterative_INCR_EXPR As System.Data.DataColumn
        
        Private columnTraverse_To_ID As System.Data.DataColumn
        
        Private columnBoolean_Expr As System.Data.DataColumn
        
        Private columnTRUE_Action_ID As System.Data.DataColumn
        
        Private columnFALSE_Action_ID As System.Data.DataColumn
        
        Private columnPrecedence As System.Data.DataColumn
        
        Private columnAction_Type As System.Data.DataColumn
        
        Private columnused_for_strategy As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Translation_Action"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action_NameColumn() As System.Data.DataColumn
            Get
                Return Me.columnAction_Name
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Parent_Action_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnParent_Action_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Iterative_INIT_EXPRColumn() As System.Data.DataColumn
            Get
                Return Me.columnIterative_INIT_EXPR
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Iterative_INCR_EXPRColumn() As System.Data.DataColumn
            Get
                Return Me.columnIterative_INCR_EXPR
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Traverse_To_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTraverse_To_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Boolean_ExprColumn() As System.Data.DataColumn
            Get
                Return Me.columnBoolean_Expr
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TRUE_Action_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnTRUE_Action_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FALSE_Action_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnFALSE_Action_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrecedenceColumn() As System.Data.DataColumn
            Get
                Return Me.columnPrecedence
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action_TypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnAction_Type
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property used_for_strategyColumn() As System.Data.DataColumn
            Get
                Return Me.columnused_for_strategy
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Translation_ActionRow
            Get
                Return CType(Me.Rows(index),Translation_ActionRow)
            End Get
        End Property
        
        Public Event Translation_ActionRowChanging As Translation_ActionRowChangeEventHandler
        
        Public Event Translation_ActionRowChanged As Translation_ActionRowChangeEventHandler
        
        Public Event Translation_ActionRowDeleting As Translation_ActionRowChangeEventHandler
        
        Public Event Translation_ActionRowDeleted As Translation_ActionRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTranslation_ActionRow(ByVal row As Translation_ActionRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTranslation_ActionRow(ByVal ID As Integer, ByVal Action_Name As String, ByVal Parent_Action_ID As Integer, ByVal Iterative_INIT_EXPR As String, ByVal Iterative_INCR_EXPR As String, ByVal Traverse_To_ID As String, ByVal Boolean_Expr As String, ByVal TRUE_Action_ID As Integer, ByVal FALSE_Action_ID As Integer, ByVal Precedence As Integer, ByVal Action_Type As String, ByVal used_for_strategy As Integer) As Translation_ActionRow
            Dim rowTranslation_ActionRow As Translation_ActionRow = CType(Me.NewRow,Translation_ActionRow)
            rowTranslation_ActionRow.ItemArray = New Object() {ID, Action_Name, Parent_Action_ID, Iterative_INIT_EXPR, Iterative_INCR_EXPR, Traverse_To_ID, Boolean_Expr, TRUE_Action_ID, FALSE_Action_ID, Precedence, Action_Type, used_for_strategy}
            Me.Rows.Add(rowTranslation_ActionRow)
            Return rowTranslation_ActionRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Translation_ActionRow
            Return CType(Me.Rows.Find(New Object() {ID}),Translation_ActionRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As Translation_ActionDataTable = CType(MyBase.Clone,Translation_ActionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New Translation_ActionDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnAction_Name = MyBase.Columns("Action_Name")
            Me.columnParent_Action_ID = MyBase.Columns("Parent_Action_ID")
            Me.columnIterative_INIT_EXPR = MyBase.Columns("Iterative_INIT_EXPR")
            Me.columnIterative_INCR_EXPR = MyBase.Columns("Iterative_INCR_EXPR")
            Me.columnTraverse_To_ID = MyBase.Columns("Traverse_To_ID")
            Me.columnBoolean_Expr = MyBase.Columns("Boolean_Expr")
            Me.columnTRUE_Action_ID = MyBase.Columns("TRUE_Action_ID")
            Me.columnFALSE_Action_ID = MyBase.Columns("FALSE_Action_ID")
            Me.columnPrecedence = MyBase.Columns("Precedence")
            Me.columnAction_Type = MyBase.Columns("Action_Type")
            Me.columnused_for_strategy = MyBase.Columns("used_for_strategy")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnAction_Name = New System.Data.DataColumn("Action_Name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAction_Name)
            Me.columnParent_Action_ID = New System.Data.DataColumn("Parent_Action_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParent_Action_ID)
            Me.columnIterative_INIT_EXPR = New System.Data.DataColumn("Iterative_INIT_EXPR", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIterative_INIT_EXPR)
            Me.columnIterative_INCR_EXPR = New System.Data.DataColumn("Iterative_INCR_EXPR", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIterative_INCR_EXPR)
            Me.columnTraverse_To_ID = New System.Data.DataColumn("Traverse_To_ID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTraverse_To_ID)
            Me.columnBoolean_Expr = New System.Data.DataColumn("Boolean_Expr", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBoolean_Expr)
            Me.columnTRUE_Action_ID = New System.Data.DataColumn("TRUE_Action_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRUE_Action_ID)
            Me.columnFALSE_Action_ID = New System.Data.DataColumn("FALSE_Action_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFALSE_Action_ID)
            Me.columnPrecedence = New System.Data.DataColumn("Precedence", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrecedence)
            Me.columnAction_Type = New System.Data.DataColumn("Action_Type", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAction_Type)
            Me.columnused_for_strategy = New System.Data.DataColumn("used_for_strategy", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnused_for_strategy)
            Me.Constraints.Add(New System.Data.UniqueConstraint("Constraint1", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnAction_Type.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTranslation_ActionRow() As Translation_ActionRow
            Return CType(Me.NewRow,Translation_ActionRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New Translation_ActionRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Translation_ActionRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Translation_ActionRowChanged(Me, New Translation_ActionRowChangeEvent(CType(e.Row,Translation_ActionRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Translation_ActionRowChanging(Me, New Translation_ActionRowChangeEvent(CType(e.Row,Translation_ActionRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Translation_ActionRowDeleted(Me, New Translation_ActionRowChangeEvent(CType(e.Row,Translation_ActionRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Translation_ActionRowDeleting(Me, New Translation_ActionRowChangeEvent(CType(e.Row,Translation_ActionRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTranslation_ActionRow(ByVal row As Translation_ActionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTranslation = New DsTranslation()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Translation_ActionDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Translation_Action_ParameterDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As System.Data.DataColumn
        
        Private columnAction_ID As System.Data.DataColumn
        
        Private columnSource_Field As System.Data.DataColumn
        
        Private columnDest_table As System.Data.DataColumn
        
        Private columnDest_Field As System.Data.DataColumn
        
        Private columnCopy_Value As System.Data.DataColumn
        
        Private columnCopy_Value_Data_Type As System.Data.DataColumn
        
        Private columnTransform_Function As System.Data.DataColumn
        
        Private columnPrecedence As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Translation_Action_Parameter"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action_IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnAction_ID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Source_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnSource_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dest_tableColumn() As System.Data.DataColumn
            Get
                Return Me.columnDest_table
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dest_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnDest_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Copy_ValueColumn() As System.Data.DataColumn
            Get
                Return Me.columnCopy_Value
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Copy_Value_Data_TypeColumn() As System.Data.DataColumn
            Get
                Return Me.columnCopy_Value_Data_Type
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Transform_FunctionColumn() As System.Data.DataColumn
            Get
                Return Me.columnTransform_Function
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrecedenceColumn() As System.Data.DataColumn
            Get
                Return Me.columnPrecedence
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Translation_Action_ParameterRow
            Get
                Return CType(Me.Rows(index),Translation_Action_ParameterRow)
            End Get
        End Property
        
        Public Event Translation_Action_ParameterRowChanging As Translation_Action_ParameterRowChangeEventHandler
        
        Public Event Translation_Action_ParameterRowChanged As Translation_Action_ParameterRowChangeEventHandler
        
        Public Event Translation_Action_ParameterRowDeleting As Translation_Action_ParameterRowChangeEventHandler
        
        Public Event Translation_Action_ParameterRowDeleted As Translation_Action_ParameterRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTranslation_Action_ParameterRow(ByVal row As Translation_Action_ParameterRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTranslation_Action_ParameterRow(ByVal ID As Integer, ByVal parentTranslation_ActionRowByTranslation_ActionTranslation_Action_Parameter As Translation_ActionRow, ByVal Source_Field As String, ByVal Dest_table As String, ByVal Dest_Field As String, ByVal Copy_Value As String, ByVal Copy_Value_Data_Type As String, ByVal Transform_Function As String, ByVal Precedence As Byte) As Translation_Action_ParameterRow
            Dim rowTranslation_Action_ParameterRow As Translation_Action_ParameterRow = CType(Me.NewRow,Translation_Action_ParameterRow)
            rowTranslation_Action_ParameterRow.ItemArray = New Object() {ID, parentTranslation_ActionRowByTranslation_ActionTranslation_Action_Parameter(0), Source_Field, Dest_table, Dest_Field, Copy_Value, Copy_Value_Data_Type, Transform_Function, Precedence}
            Me.Rows.Add(rowTranslation_Action_ParameterRow)
            Return rowTranslation_Action_ParameterRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Translation_Action_ParameterRow
            Return CType(Me.Rows.Find(New Object() {ID}),Translation_Action_ParameterRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As Translation_Action_ParameterDataTable = CType(MyBase.Clone,Translation_Action_ParameterDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New Translation_Action_ParameterDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnAction_ID = MyBase.Columns("Action_ID")
            Me.columnSource_Field = MyBase.Columns("Source_Field")
            Me.columnDest_table = MyBase.Columns("Dest_table")
            Me.columnDest_Field = MyBase.Columns("Dest_Field")
            Me.columnCopy_Value = MyBase.Columns("Copy_Value")
            Me.columnCopy_Value_Data_Type = MyBase.Columns("Copy_Value_Data_Type")
            Me.columnTransform_Function = MyBase.Columns("Transform_Function")
            Me.columnPrecedence = MyBase.Columns("Precedence")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnAction_ID = New System.Data.DataColumn("Action_ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAction_ID)
            Me.columnSource_Field = New System.Data.DataColumn("Source_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSource_Field)
            Me.columnDest_table = New System.Data.DataColumn("Dest_table", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDest_table)
            Me.columnDest_Field = New System.Data.DataColumn("Dest_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDest_Field)
            Me.columnCopy_Value = New System.Data.DataColumn("Copy_Value", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopy_Value)
            Me.columnCopy_Value_Data_Type = New System.Data.DataColumn("Copy_Value_Data_Type", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCopy_Value_Data_Type)
            Me.columnTransform_Function = New System.Data.DataColumn("Transform_Function", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransform_Function)
            Me.columnPrecedence = New System.Data.DataColumn("Precedence", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrecedence)
            Me.Constraints.Add(New System.Data.UniqueConstraint("DsTranslationKey1", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnAction_ID.AllowDBNull = false
            Me.columnDest_table.AllowDBNull = false
            Me.columnDest_Field.AllowDBNull = false
            Me.columnPrecedence.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTranslation_Action_ParameterRow() As Translation_Action_ParameterRow
            Return CType(Me.NewRow,Translation_Action_ParameterRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New Translation_Action_ParameterRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Translation_Action_ParameterRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Translation_Action_ParameterRowChanged(Me, New Translation_Action_ParameterRowChangeEvent(CType(e.Row,Translation_Action_ParameterRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Translation_Action_ParameterRowChanging(Me, New Translation_Action_ParameterRowChangeEvent(CType(e.Row,Translation_Action_ParameterRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Translation_Action_ParameterRowDeleted(Me, New Translation_Action_ParameterRowChangeEvent(CType(e.Row,Translation_Action_ParameterRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Translation_Action_ParameterRowDeleting(Me, New Translation_Action_ParameterRowChangeEvent(CType(e.Row,Translation_Action_ParameterRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTranslation_Action_ParameterRow(ByVal row As Translation_Action_ParameterRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTranslation = New DsTranslation()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Translation_Action_ParameterDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Code_Value_MappingDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnID As System.Data.DataColumn
        
        Private columnMerge_Table As System.Data.DataColumn
        
        Private columnMerge_Field As System.Data.DataColumn
        
        Private columnConvert_Table As System.Data.DataColumn
        
        Private columnConvert_Field As System.Data.DataColumn
        
        Private columnConvert_Value_Field As System.Data.DataColumn
        
        Private columndata_usage As System.Data.DataColumn
        
        Private columnBase_Table_Name As System.Data.DataColumn
        
        Private columnBase_Table_PK As System.Data.DataColumn
        
        Private columnBase_Table_FK As System.Data.DataColumn
        
        Private columnUpdate_Import_FilterSQL As System.Data.DataColumn
        
        Private columnmerge_view_id As System.Data.DataColumn
        
        Private columnDescription_Field As System.Data.DataColumn
        
        Private columnnon_code_length_minimum As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Code_Value_Mapping"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Merge_TableColumn() As System.Data.DataColumn
            Get
                Return Me.columnMerge_Table
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Merge_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnMerge_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Convert_TableColumn() As System.Data.DataColumn
            Get
                Return Me.columnConvert_Table
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Convert_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnConvert_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Convert_Value_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnConvert_Value_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property data_usageColumn() As System.Data.DataColumn
            Get
                Return Me.columndata_usage
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Base_Table_NameColumn() As System.Data.DataColumn
            Get
                Return Me.columnBase_Table_Name
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Base_Table_PKColumn() As System.Data.DataColumn
            Get
                Return Me.columnBase_Table_PK
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Base_Table_FKColumn() As System.Data.DataColumn
            Get
                Return Me.columnBase_Table_FK
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Update_Import_FilterSQLColumn() As System.Data.DataColumn
            Get
                Return Me.columnUpdate_Import_FilterSQL
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property merge_view_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnmerge_view_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Description_FieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnDescription_Field
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property non_code_length_minimumColumn() As System.Data.DataColumn
            Get
                Return Me.columnnon_code_length_minimum
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Code_Value_MappingRow
            Get
                Return CType(Me.Rows(index),Code_Value_MappingRow)
            End Get
        End Property
        
        Public Event Code_Value_MappingRowChanging As Code_Value_MappingRowChangeEventHandler
        
        Public Event Code_Value_MappingRowChanged As Code_Value_MappingRowChangeEventHandler
        
        Public Event Code_Value_MappingRowDeleting As Code_Value_MappingRowChangeEventHandler
        
        Public Event Code_Value_MappingRowDeleted As Code_Value_MappingRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddCode_Value_MappingRow(ByVal row As Code_Value_MappingRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddCode_Value_MappingRow(ByVal ID As Integer, ByVal Merge_Table As String, ByVal Merge_Field As String, ByVal Convert_Table As String, ByVal Convert_Field As String, ByVal Convert_Value_Field As String, ByVal data_usage As String, ByVal Base_Table_Name As String, ByVal Base_Table_PK As String, ByVal Base_Table_FK As String, ByVal Update_Import_FilterSQL As String, ByVal merge_view_id As Integer, ByVal Description_Field As String, ByVal non_code_length_minimum As Byte) As Code_Value_MappingRow
            Dim rowCode_Value_MappingRow As Code_Value_MappingRow = CType(Me.NewRow,Code_Value_MappingRow)
            rowCode_Value_MappingRow.ItemArray = New Object() {ID, Merge_Table, Merge_Field, Convert_Table, Convert_Field, Convert_Value_Field, data_usage, Base_Table_Name, Base_Table_PK, Base_Table_FK, Update_Import_FilterSQL, merge_view_id, Description_Field, non_code_length_minimum}
            Me.Rows.Add(rowCode_Value_MappingRow)
            Return rowCode_Value_MappingRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As Code_Value_MappingRow
            Return CType(Me.Rows.Find(New Object() {ID}),Code_Value_MappingRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As Code_Value_MappingDataTable = CType(MyBase.Clone,Code_Value_MappingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New Code_Value_MappingDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnMerge_Table = MyBase.Columns("Merge_Table")
            Me.columnMerge_Field = MyBase.Columns("Merge_Field")
            Me.columnConvert_Table = MyBase.Columns("Convert_Table")
            Me.columnConvert_Field = MyBase.Columns("Convert_Field")
            Me.columnConvert_Value_Field = MyBase.Columns("Convert_Value_Field")
            Me.columndata_usage = MyBase.Columns("data_usage")
            Me.columnBase_Table_Name = MyBase.Columns("Base_Table_Name")
            Me.columnBase_Table_PK = MyBase.Columns("Base_Table_PK")
            Me.columnBase_Table_FK = MyBase.Columns("Base_Table_FK")
            Me.columnUpdate_Import_FilterSQL = MyBase.Columns("Update_Import_FilterSQL")
            Me.columnmerge_view_id = MyBase.Columns("merge_view_id")
            Me.columnDescription_Field = MyBase.Columns("Description_Field")
            Me.columnnon_code_length_minimum = MyBase.Columns("non_code_length_minimum")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnMerge_Table = New System.Data.DataColumn("Merge_Table", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerge_Table)
            Me.columnMerge_Field = New System.Data.DataColumn("Merge_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMerge_Field)
            Me.columnConvert_Table = New System.Data.DataColumn("Convert_Table", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvert_Table)
            Me.columnConvert_Field = New System.Data.DataColumn("Convert_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvert_Field)
            Me.columnConvert_Value_Field = New System.Data.DataColumn("Convert_Value_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConvert_Value_Field)
            Me.columndata_usage = New System.Data.DataColumn("data_usage", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata_usage)
            Me.columnBase_Table_Name = New System.Data.DataColumn("Base_Table_Name", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBase_Table_Name)
            Me.columnBase_Table_PK = New System.Data.DataColumn("Base_Table_PK", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBase_Table_PK)
            Me.columnBase_Table_FK = New System.Data.DataColumn("Base_Table_FK", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBase_Table_FK)
            Me.columnUpdate_Import_FilterSQL = New System.Data.DataColumn("Update_Import_FilterSQL", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUpdate_Import_FilterSQL)
            Me.columnmerge_view_id = New System.Data.DataColumn("merge_view_id", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_view_id)
            Me.columnDescription_Field = New System.Data.DataColumn("Description_Field", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription_Field)
            Me.columnnon_code_length_minimum = New System.Data.DataColumn("non_code_length_minimum", GetType(Byte), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnon_code_length_minimum)
            Me.Constraints.Add(New System.Data.UniqueConstraint("DsTranslationKey2", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewCode_Value_MappingRow() As Code_Value_MappingRow
            Return CType(Me.NewRow,Code_Value_MappingRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New Code_Value_MappingRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Code_Value_MappingRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent Code_Value_MappingRowChanged(Me, New Code_Value_MappingRowChangeEvent(CType(e.Row,Code_Value_MappingRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent Code_Value_MappingRowChanging(Me, New Code_Value_MappingRowChangeEvent(CType(e.Row,Code_Value_MappingRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent Code_Value_MappingRowDeleted(Me, New Code_Value_MappingRowChangeEvent(CType(e.Row,Code_Value_MappingRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent Code_Value_MappingRowDeleting(Me, New Code_Value_MappingRowChangeEvent(CType(e.Row,Code_Value_MappingRow), e.Action))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveCode_Value_MappingRow(ByVal row As Code_Value_MappingRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsTranslation = New DsTranslation()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Code_Value_MappingDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Data_Translation_StrategyRow
        Inherits System.Data.DataRow
        
        Private tableData_Translation_Strategy As Data_Translation_StrategyDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableData_Translation_Strategy = CType(Me.Table,Data_Translation_StrategyDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableData_Translation_Strategy.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableData_Translation_Strategy.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property for_data_model() As Integer
            Get
                Return CType(Me(Me.tableData_Translation_Strategy.for_data_modelColumn),Integer)
            End Get
            Set
                Me(Me.tableData_Translation_Strategy.for_data_modelColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property starting_action() As Integer
            Get
                Return CType(Me(Me.tableData_Translation_Strategy.starting_actionColumn),Integer)
            End Get
            Set
                Me(Me.tableData_Translation_Strategy.starting_actionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableData_Translation_Strategy.date_obsoletedColumn),Date)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Data_Translation_Strategy' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableData_Translation_Strategy.date_obsoletedColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property precedence() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableData_Translation_Strategy.precedenceColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'precedence' in table 'Data_Translation_Strategy' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableData_Translation_Strategy.precedenceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Import_Data_ModelRow() As Import_Data_ModelRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Import_Data_ModelData_Translation_Strategy")),Import_Data_ModelRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Import_Data_ModelData_Translation_Strategy"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Translation_ActionRow() As Translation_ActionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Translation_ActionData_Translation_Strategy")),Translation_ActionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Translation_ActionData_Translation_Strategy"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableData_Translation_Strategy.date_obsoletedColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tableData_Translation_Strategy.date_obsoletedColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprecedenceNull() As Boolean
            Return Me.IsNull(Me.tableData_Translation_Strategy.precedenceColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprecedenceNull()
            Me(Me.tableData_Translation_Strategy.precedenceColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Import_Data_ModelRow
        Inherits System.Data.DataRow
        
        Private tableImport_Data_Model As Import_Data_ModelDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableImport_Data_Model = CType(Me.Table,Import_Data_ModelDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableImport_Data_Model.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableImport_Data_Model.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Model_Name() As String
            Get
                Return CType(Me(Me.tableImport_Data_Model.Model_NameColumn),String)
            End Get
            Set
                Me(Me.tableImport_Data_Model.Model_NameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Model_Version() As String
            Get
                Return CType(Me(Me.tableImport_Data_Model.Model_VersionColumn),String)
            End Get
            Set
                Me(Me.tableImport_Data_Model.Model_VersionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SchemaFilePath() As String
            Get
                Return CType(Me(Me.tableImport_Data_Model.SchemaFilePathColumn),String)
            End Get
            Set
                Me(Me.tableImport_Data_Model.SchemaFilePathColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetData_Translation_StrategyRows() As Data_Translation_StrategyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Import_Data_ModelData_Translation_Strategy")),Data_Translation_StrategyRow())
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Translation_ActionRow
        Inherits System.Data.DataRow
        
        Private tableTranslation_Action As Translation_ActionDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTranslation_Action = CType(Me.Table,Translation_ActionDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTranslation_Action.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTranslation_Action.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Action_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Action_NameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Action_Name' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Action_NameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Parent_Action_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Parent_Action_IDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Parent_Action_ID' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Parent_Action_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Iterative_INIT_EXPR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Iterative_INIT_EXPRColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Iterative_INIT_EXPR' in table 'Translation_Action' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Iterative_INIT_EXPRColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Iterative_INCR_EXPR() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Iterative_INCR_EXPRColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Iterative_INCR_EXPR' in table 'Translation_Action' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Iterative_INCR_EXPRColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Traverse_To_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Traverse_To_IDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Traverse_To_ID' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Traverse_To_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Boolean_Expr() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.Boolean_ExprColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Boolean_Expr' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.Boolean_ExprColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRUE_Action_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.TRUE_Action_IDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TRUE_Action_ID' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.TRUE_Action_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FALSE_Action_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.FALSE_Action_IDColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FALSE_Action_ID' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.FALSE_Action_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Precedence() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.PrecedenceColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Precedence' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.PrecedenceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Action_Type() As String
            Get
                Return CType(Me(Me.tableTranslation_Action.Action_TypeColumn),String)
            End Get
            Set
                Me(Me.tableTranslation_Action.Action_TypeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property used_for_strategy() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action.used_for_strategyColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'used_for_strategy' in table 'Translation_Action' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action.used_for_strategyColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAction_NameNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Action_NameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAction_NameNull()
            Me(Me.tableTranslation_Action.Action_NameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsParent_Action_IDNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Parent_Action_IDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetParent_Action_IDNull()
            Me(Me.tableTranslation_Action.Parent_Action_IDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIterative_INIT_EXPRNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Iterative_INIT_EXPRColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIterative_INIT_EXPRNull()
            Me(Me.tableTranslation_Action.Iterative_INIT_EXPRColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIterative_INCR_EXPRNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Iterative_INCR_EXPRColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIterative_INCR_EXPRNull()
            Me(Me.tableTranslation_Action.Iterative_INCR_EXPRColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTraverse_To_IDNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Traverse_To_IDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTraverse_To_IDNull()
            Me(Me.tableTranslation_Action.Traverse_To_IDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBoolean_ExprNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.Boolean_ExprColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBoolean_ExprNull()
            Me(Me.tableTranslation_Action.Boolean_ExprColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRUE_Action_IDNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.TRUE_Action_IDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRUE_Action_IDNull()
            Me(Me.tableTranslation_Action.TRUE_Action_IDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFALSE_Action_IDNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.FALSE_Action_IDColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFALSE_Action_IDNull()
            Me(Me.tableTranslation_Action.FALSE_Action_IDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrecedenceNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.PrecedenceColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrecedenceNull()
            Me(Me.tableTranslation_Action.PrecedenceColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isused_for_strategyNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action.used_for_strategyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setused_for_strategyNull()
            Me(Me.tableTranslation_Action.used_for_strategyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetTranslation_Action_ParameterRows() As Translation_Action_ParameterRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Translation_ActionTranslation_Action_Parameter")),Translation_Action_ParameterRow())
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GetData_Translation_StrategyRows() As Data_Translation_StrategyRow()
            Return CType(Me.GetChildRows(Me.Table.ChildRelations("Translation_ActionData_Translation_Strategy")),Data_Translation_StrategyRow())
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Translation_Action_ParameterRow
        Inherits System.Data.DataRow
        
        Private tableTranslation_Action_Parameter As Translation_Action_ParameterDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTranslation_Action_Parameter = CType(Me.Table,Translation_Action_ParameterDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableTranslation_Action_Parameter.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Action_ID() As Integer
            Get
                Return CType(Me(Me.tableTranslation_Action_Parameter.Action_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Action_IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Source_Field() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action_Parameter.Source_FieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Source_Field' in table 'Translation_Action_Parameter' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Source_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dest_table() As String
            Get
                Return CType(Me(Me.tableTranslation_Action_Parameter.Dest_tableColumn),String)
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Dest_tableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dest_Field() As String
            Get
                Return CType(Me(Me.tableTranslation_Action_Parameter.Dest_FieldColumn),String)
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Dest_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Copy_Value() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action_Parameter.Copy_ValueColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Copy_Value' in table 'Translation_Action_Parameter' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Copy_ValueColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Copy_Value_Data_Type() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action_Parameter.Copy_Value_Data_TypeColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Copy_Value_Data_Type' in table 'Translation_Action_Paramete"& _ 
                            "r' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Copy_Value_Data_TypeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Transform_Function() As String
            Get
                Try 
                    Return CType(Me(Me.tableTranslation_Action_Parameter.Transform_FunctionColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Transform_Function' in table 'Translation_Action_Parameter'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.Transform_FunctionColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Precedence() As Byte
            Get
                Return CType(Me(Me.tableTranslation_Action_Parameter.PrecedenceColumn),Byte)
            End Get
            Set
                Me(Me.tableTranslation_Action_Parameter.PrecedenceColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Translation_ActionRow() As Translation_ActionRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("Translation_ActionTranslation_Action_Parameter")),Translation_ActionRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("Translation_ActionTranslation_Action_Parameter"))
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSource_FieldNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action_Parameter.Source_FieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSource_FieldNull()
            Me(Me.tableTranslation_Action_Parameter.Source_FieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCopy_ValueNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action_Parameter.Copy_ValueColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCopy_ValueNull()
            Me(Me.tableTranslation_Action_Parameter.Copy_ValueColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCopy_Value_Data_TypeNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action_Parameter.Copy_Value_Data_TypeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCopy_Value_Data_TypeNull()
            Me(Me.tableTranslation_Action_Parameter.Copy_Value_Data_TypeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransform_FunctionNull() As Boolean
            Return Me.IsNull(Me.tableTranslation_Action_Parameter.Transform_FunctionColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransform_FunctionNull()
            Me(Me.tableTranslation_Action_Parameter.Transform_FunctionColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Code_Value_MappingRow
        Inherits System.Data.DataRow
        
        Private tableCode_Value_Mapping As Code_Value_MappingDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCode_Value_Mapping = CType(Me.Table,Code_Value_MappingDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCode_Value_Mapping.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.IDColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Merge_Table() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Merge_TableColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Merge_Table' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Merge_TableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Merge_Field() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Merge_FieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Merge_Field' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Merge_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Convert_Table() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Convert_TableColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Convert_Table' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Convert_TableColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Convert_Field() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Convert_FieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Convert_Field' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Convert_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Convert_Value_Field() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Convert_Value_FieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Convert_Value_Field' in table 'Code_Value_Mapping' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Convert_Value_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property data_usage() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.data_usageColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'data_usage' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.data_usageColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Base_Table_Name() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Base_Table_NameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Base_Table_Name' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Base_Table_NameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Base_Table_PK() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Base_Table_PKColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Base_Table_PK' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Base_Table_PKColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Base_Table_FK() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Base_Table_FKColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Base_Table_FK' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Base_Table_FKColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Update_Import_FilterSQL() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Update_Import_FilterSQLColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Update_Import_FilterSQL' in table 'Code_Value_Mapping' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Update_Import_FilterSQLColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property merge_view_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.merge_view_idColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'merge_view_id' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.merge_view_idColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description_Field() As String
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.Description_FieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Description_Field' in table 'Code_Value_Mapping' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.Description_FieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property non_code_length_minimum() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableCode_Value_Mapping.non_code_length_minimumColumn),Byte)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'non_code_length_minimum' in table 'Code_Value_Mapping' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCode_Value_Mapping.non_code_length_minimumColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMerge_TableNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Merge_TableColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMerge_TableNull()
            Me(Me.tableCode_Value_Mapping.Merge_TableColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMerge_FieldNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Merge_FieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMerge_FieldNull()
            Me(Me.tableCode_Value_Mapping.Merge_FieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConvert_TableNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Convert_TableColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConvert_TableNull()
            Me(Me.tableCode_Value_Mapping.Convert_TableColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConvert_FieldNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Convert_FieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConvert_FieldNull()
            Me(Me.tableCode_Value_Mapping.Convert_FieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsConvert_Value_FieldNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Convert_Value_FieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetConvert_Value_FieldNull()
            Me(Me.tableCode_Value_Mapping.Convert_Value_FieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdata_usageNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.data_usageColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdata_usageNull()
            Me(Me.tableCode_Value_Mapping.data_usageColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBase_Table_NameNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Base_Table_NameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBase_Table_NameNull()
            Me(Me.tableCode_Value_Mapping.Base_Table_NameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBase_Table_PKNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Base_Table_PKColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBase_Table_PKNull()
            Me(Me.tableCode_Value_Mapping.Base_Table_PKColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBase_Table_FKNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Base_Table_FKColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBase_Table_FKNull()
            Me(Me.tableCode_Value_Mapping.Base_Table_FKColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUpdate_Import_FilterSQLNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Update_Import_FilterSQLColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUpdate_Import_FilterSQLNull()
            Me(Me.tableCode_Value_Mapping.Update_Import_FilterSQLColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismerge_view_idNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.merge_view_idColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmerge_view_idNull()
            Me(Me.tableCode_Value_Mapping.merge_view_idColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescription_FieldNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.Description_FieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescription_FieldNull()
            Me(Me.tableCode_Value_Mapping.Description_FieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isnon_code_length_minimumNull() As Boolean
            Return Me.IsNull(Me.tableCode_Value_Mapping.non_code_length_minimumColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setnon_code_length_minimumNull()
            Me(Me.tableCode_Value_Mapping.non_code_length_minimumColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Data_Translation_StrategyRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Data_Translation_StrategyRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Data_Translation_StrategyRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Data_Translation_StrategyRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Import_Data_ModelRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Import_Data_ModelRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Import_Data_ModelRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Import_Data_ModelRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Translation_ActionRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Translation_ActionRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Translation_ActionRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Translation_ActionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Translation_Action_ParameterRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Translation_Action_ParameterRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Translation_Action_ParameterRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Translation_Action_ParameterRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Code_Value_MappingRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As Code_Value_MappingRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Code_Value_MappingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Code_Value_MappingRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
