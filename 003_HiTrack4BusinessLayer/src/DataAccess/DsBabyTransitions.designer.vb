Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsBabyTransitions"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Public Class DsBabyTransitions
    Inherits BaseDataSet
    
    Private tablePossible_Transitions As Possible_TransitionsDataTable
    
    Private tableAutoTransitions As AutoTransitionsDataTable
    
    Private tableState_History As State_HistoryDataTable
    
    Private tableTracking_Status_History As Tracking_Status_HistoryDataTable
    
    Private tableRecommended_Action_Template As Recommended_Action_TemplateDataTable
    
    Private tableHasRisk As HasRiskDataTable
    
    Private tableBabyMessages As BabyMessagesDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("Possible_Transitions")) Is Nothing) Then
                MyBase.Tables.Add(New Possible_TransitionsDataTable(ds.Tables("Possible_Transitions")))
            End If
            If (Not (ds.Tables("AutoTransitions")) Is Nothing) Then
                MyBase.Tables.Add(New AutoTransitionsDataTable(ds.Tables("AutoTransitions")))
            End If
            If (Not (ds.Tables("State_History")) Is Nothing) Then
                MyBase.Tables.Add(New State_HistoryDataTable(ds.Tables("State_History")))
            End If
            If (Not (ds.Tables("Tracking_Status_History")) Is Nothing) Then
                MyBase.Tables.Add(New Tracking_Status_HistoryDataTable(ds.Tables("Tracking_Status_History")))
            End If
            If (Not (ds.Tables("Recommended_Action_Template")) Is Nothing) Then
                MyBase.Tables.Add(New Recommended_Action_TemplateDataTable(ds.Tables("Recommended_Action_Template")))
            End If
            If (Not (ds.Tables("HasRisk")) Is Nothing) Then
                MyBase.Tables.Add(New HasRiskDataTable(ds.Tables("HasRisk")))
            End If
            If (Not (ds.Tables("BabyMessages")) Is Nothing) Then
                MyBase.Tables.Add(New BabyMessagesDataTable(ds.Tables("BabyMessages")))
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
    Public ReadOnly Property Possible_Transitions() As Possible_TransitionsDataTable
        Get
            Return Me.tablePossible_Transitions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AutoTransitions() As AutoTransitionsDataTable
        Get
            Return Me.tableAutoTransitions
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property State_History() As State_HistoryDataTable
        Get
            Return Me.tableState_History
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Tracking_Status_History() As Tracking_Status_HistoryDataTable
        Get
            Return Me.tableTracking_Status_History
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Recommended_Action_Template() As Recommended_Action_TemplateDataTable
        Get
            Return Me.tableRecommended_Action_Template
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property HasRisk() As HasRiskDataTable
        Get
            Return Me.tableHasRisk
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BabyMessages() As BabyMessagesDataTable
        Get
            Return Me.tableBabyMessages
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
        Dim cln As DsBabyTransitions = CType(MyBase.Clone,DsBabyTransitions)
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXml(reader)
            If (Not (ds.Tables("Possible_Transitions")) Is Nothing) Then
                MyBase.Tables.Add(New Possible_TransitionsDataTable(ds.Tables("Possible_Transitions")))
            End If
            If (Not (ds.Tables("AutoTransitions")) Is Nothing) Then
                MyBase.Tables.Add(New AutoTransitionsDataTable(ds.Tables("AutoTransitions")))
            End If
            If (Not (ds.Tables("State_History")) Is Nothing) Then
                MyBase.Tables.Add(New State_HistoryDataTable(ds.Tables("State_History")))
            End If
            If (Not (ds.Tables("Tracking_Status_History")) Is Nothing) Then
                MyBase.Tables.Add(New Tracking_Status_HistoryDataTable(ds.Tables("Tracking_Status_History")))
            End If
            If (Not (ds.Tables("Recommended_Action_Template")) Is Nothing) Then
                MyBase.Tables.Add(New Recommended_Action_TemplateDataTable(ds.Tables("Recommended_Action_Template")))
            End If
            If (Not (ds.Tables("HasRisk")) Is Nothing) Then
                MyBase.Tables.Add(New HasRiskDataTable(ds.Tables("HasRisk")))
            End If
            If (Not (ds.Tables("BabyMessages")) Is Nothing) Then
                MyBase.Tables.Add(New BabyMessagesDataTable(ds.Tables("BabyMessages")))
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
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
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
        Me.tablePossible_Transitions = CType(MyBase.Tables("Possible_Transitions"),Possible_TransitionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablePossible_Transitions) Is Nothing) Then
                Me.tablePossible_Transitions.InitVars
            End If
        End If
        Me.tableAutoTransitions = CType(MyBase.Tables("AutoTransitions"),AutoTransitionsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAutoTransitions) Is Nothing) Then
                Me.tableAutoTransitions.InitVars
            End If
        End If
        Me.tableState_History = CType(MyBase.Tables("State_History"),State_HistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableState_History) Is Nothing) Then
                Me.tableState_History.InitVars
            End If
        End If
        Me.tableTracking_Status_History = CType(MyBase.Tables("Tracking_Status_History"),Tracking_Status_HistoryDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTracking_Status_History) Is Nothing) Then
                Me.tableTracking_Status_History.InitVars
            End If
        End If
        Me.tableRecommended_Action_Template = CType(MyBase.Tables("Recommended_Action_Template"),Recommended_Action_TemplateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableRecommended_Action_Template) Is Nothing) Then
                Me.tableRecommended_Action_Template.InitVars
            End If
        End If
        Me.tableHasRisk = CType(MyBase.Tables("HasRisk"),HasRiskDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHasRisk) Is Nothing) Then
                Me.tableHasRisk.InitVars
            End If
        End If
        Me.tableBabyMessages = CType(MyBase.Tables("BabyMessages"),BabyMessagesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBabyMessages) Is Nothing) Then
                Me.tableBabyMessages.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsBabyTransitions"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsBabyTransitions.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablePossible_Transitions = New Possible_TransitionsDataTable
        MyBase.Tables.Add(Me.tablePossible_Transitions)
        Me.tableAutoTransitions = New AutoTransitionsDataTable
        MyBase.Tables.Add(Me.tableAutoTransitions)
        Me.tableState_History = New State_HistoryDataTable
        MyBase.Tables.Add(Me.tableState_History)
        Me.tableTracking_Status_History = New Tracking_Status_HistoryDataTable
        MyBase.Tables.Add(Me.tableTracking_Status_History)
        Me.tableRecommended_Action_Template = New Recommended_Action_TemplateDataTable
        MyBase.Tables.Add(Me.tableRecommended_Action_Template)
        Me.tableHasRisk = New HasRiskDataTable
        MyBase.Tables.Add(Me.tableHasRisk)
        Me.tableBabyMessages = New BabyMessagesDataTable
        MyBase.Tables.Add(Me.tableBabyMessages)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializePossible_Transitions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAutoTransitions() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeState_History() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTracking_Status_History() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeRecommended_Action_Template() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeHasRisk() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeBabyMessages() As Boolean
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
        Dim ds As DsBabyTransitions = New DsBabyTransitions
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    Public Delegate Sub Possible_TransitionsRowChangeEventHandler(ByVal sender As Object, ByVal e As Possible_TransitionsRowChangeEvent)
    
    Public Delegate Sub AutoTransitionsRowChangeEventHandler(ByVal sender As Object, ByVal e As AutoTransitionsRowChangeEvent)
    
    Public Delegate Sub State_HistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As State_HistoryRowChangeEvent)
    
    Public Delegate Sub Tracking_Status_HistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As Tracking_Status_HistoryRowChangeEvent)
    
    Public Delegate Sub Recommended_Action_TemplateRowChangeEventHandler(ByVal sender As Object, ByVal e As Recommended_Action_TemplateRowChangeEvent)
    
    Public Delegate Sub HasRiskRowChangeEventHandler(ByVal sender As Object, ByVal e As HasRiskRowChangeEvent)
    
    Public Delegate Sub BabyMessagesRowChangeEventHandler(ByVal sender As Object, ByVal e As BabyMessagesRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Possible_TransitionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columncode As Global.System.Data.DataColumn
        
        Private columnfrom_state_code As Global.System.Data.DataColumn
        
        Private columnto_state_code As Global.System.Data.DataColumn
        
        Private columnprecendence As Global.System.Data.DataColumn
        
        Private columnexplanation As Global.System.Data.DataColumn
        
        Private columntransition_action As Global.System.Data.DataColumn
        
        Private columnsuggestion_level As Global.System.Data.DataColumn
        
        Private columndate_obsoleted As Global.System.Data.DataColumn
        
        Private columnToStateDesc As Global.System.Data.DataColumn
        
        Private columnchange_tstatus_to As Global.System.Data.DataColumn
        
        Private columnIsAuto As Global.System.Data.DataColumn
        
        Private columnSuggested As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Possible_Transitions"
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
        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property from_state_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrom_state_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property to_state_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnto_state_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property precendenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprecendence
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property explanationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexplanation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property transition_actionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntransition_action
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suggestion_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuggestion_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_obsoletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_obsoleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToStateDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToStateDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_tstatus_toColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_tstatus_to
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsAutoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAuto
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuggestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuggested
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Possible_TransitionsRow
            Get
                Return CType(Me.Rows(index),Possible_TransitionsRow)
            End Get
        End Property
        
        Public Event Possible_TransitionsRowChanging As Possible_TransitionsRowChangeEventHandler
        
        Public Event Possible_TransitionsRowChanged As Possible_TransitionsRowChangeEventHandler
        
        Public Event Possible_TransitionsRowDeleting As Possible_TransitionsRowChangeEventHandler
        
        Public Event Possible_TransitionsRowDeleted As Possible_TransitionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddPossible_TransitionsRow(ByVal row As Possible_TransitionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddPossible_TransitionsRow(ByVal code As System.Guid, ByVal from_state_code As System.Guid, ByVal to_state_code As System.Guid, ByVal precendence As Byte, ByVal explanation As String, ByVal transition_action As String, ByVal suggestion_level As String, ByVal date_obsoleted As Date, ByVal ToStateDesc As String, ByVal change_tstatus_to As System.Guid, ByVal IsAuto As String, ByVal Suggested As String) As Possible_TransitionsRow
            Dim rowPossible_TransitionsRow As Possible_TransitionsRow = CType(Me.NewRow,Possible_TransitionsRow)
            Dim columnValuesArray() As Object = New Object() {code, from_state_code, to_state_code, precendence, explanation, transition_action, suggestion_level, date_obsoleted, ToStateDesc, change_tstatus_to, IsAuto, Suggested}
            rowPossible_TransitionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPossible_TransitionsRow)
            Return rowPossible_TransitionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBycode(ByVal code As System.Guid) As Possible_TransitionsRow
            Return CType(Me.Rows.Find(New Object() {code}),Possible_TransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Possible_TransitionsDataTable = CType(MyBase.Clone,Possible_TransitionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Possible_TransitionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode = MyBase.Columns("code")
            Me.columnfrom_state_code = MyBase.Columns("from_state_code")
            Me.columnto_state_code = MyBase.Columns("to_state_code")
            Me.columnprecendence = MyBase.Columns("precendence")
            Me.columnexplanation = MyBase.Columns("explanation")
            Me.columntransition_action = MyBase.Columns("transition_action")
            Me.columnsuggestion_level = MyBase.Columns("suggestion_level")
            Me.columndate_obsoleted = MyBase.Columns("date_obsoleted")
            Me.columnToStateDesc = MyBase.Columns("ToStateDesc")
            Me.columnchange_tstatus_to = MyBase.Columns("change_tstatus_to")
            Me.columnIsAuto = MyBase.Columns("IsAuto")
            Me.columnSuggested = MyBase.Columns("Suggested")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columnfrom_state_code = New Global.System.Data.DataColumn("from_state_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrom_state_code)
            Me.columnto_state_code = New Global.System.Data.DataColumn("to_state_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnto_state_code)
            Me.columnprecendence = New Global.System.Data.DataColumn("precendence", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprecendence)
            Me.columnexplanation = New Global.System.Data.DataColumn("explanation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexplanation)
            Me.columntransition_action = New Global.System.Data.DataColumn("transition_action", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntransition_action)
            Me.columnsuggestion_level = New Global.System.Data.DataColumn("suggestion_level", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuggestion_level)
            Me.columndate_obsoleted = New Global.System.Data.DataColumn("date_obsoleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_obsoleted)
            Me.columnToStateDesc = New Global.System.Data.DataColumn("ToStateDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToStateDesc)
            Me.columnchange_tstatus_to = New Global.System.Data.DataColumn("change_tstatus_to", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_tstatus_to)
            Me.columnIsAuto = New Global.System.Data.DataColumn("IsAuto", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAuto)
            Me.columnSuggested = New Global.System.Data.DataColumn("Suggested", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggested)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DsEnabledTransitionsKey1", New Global.System.Data.DataColumn() {Me.columncode}, true))
            Me.columncode.AllowDBNull = false
            Me.columncode.Unique = true
            Me.columnfrom_state_code.AllowDBNull = false
            Me.columnto_state_code.AllowDBNull = false
            Me.columnexplanation.AllowDBNull = false
            Me.columnToStateDesc.AllowDBNull = false
            Me.columnIsAuto.ReadOnly = true
            Me.columnSuggested.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewPossible_TransitionsRow() As Possible_TransitionsRow
            Return CType(Me.NewRow,Possible_TransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Possible_TransitionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Possible_TransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Possible_TransitionsRowChangedEvent) Is Nothing) Then
                RaiseEvent Possible_TransitionsRowChanged(Me, New Possible_TransitionsRowChangeEvent(CType(e.Row,Possible_TransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Possible_TransitionsRowChangingEvent) Is Nothing) Then
                RaiseEvent Possible_TransitionsRowChanging(Me, New Possible_TransitionsRowChangeEvent(CType(e.Row,Possible_TransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Possible_TransitionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent Possible_TransitionsRowDeleted(Me, New Possible_TransitionsRowChangeEvent(CType(e.Row,Possible_TransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Possible_TransitionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent Possible_TransitionsRowDeleting(Me, New Possible_TransitionsRowChangeEvent(CType(e.Row,Possible_TransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovePossible_TransitionsRow(ByVal row As Possible_TransitionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "Possible_TransitionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class AutoTransitionsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columncode As Global.System.Data.DataColumn
        
        Private columntnumber As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AutoTransitions"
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
        Public ReadOnly Property codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tnumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntnumber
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AutoTransitionsRow
            Get
                Return CType(Me.Rows(index),AutoTransitionsRow)
            End Get
        End Property
        
        Public Event AutoTransitionsRowChanging As AutoTransitionsRowChangeEventHandler
        
        Public Event AutoTransitionsRowChanged As AutoTransitionsRowChangeEventHandler
        
        Public Event AutoTransitionsRowDeleting As AutoTransitionsRowChangeEventHandler
        
        Public Event AutoTransitionsRowDeleted As AutoTransitionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAutoTransitionsRow(ByVal row As AutoTransitionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAutoTransitionsRow(ByVal code As System.Guid, ByVal tnumber As Integer) As AutoTransitionsRow
            Dim rowAutoTransitionsRow As AutoTransitionsRow = CType(Me.NewRow,AutoTransitionsRow)
            Dim columnValuesArray() As Object = New Object() {code, tnumber}
            rowAutoTransitionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAutoTransitionsRow)
            Return rowAutoTransitionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBycode(ByVal code As System.Guid) As AutoTransitionsRow
            Return CType(Me.Rows.Find(New Object() {code}),AutoTransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AutoTransitionsDataTable = CType(MyBase.Clone,AutoTransitionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AutoTransitionsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode = MyBase.Columns("code")
            Me.columntnumber = MyBase.Columns("tnumber")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode = New Global.System.Data.DataColumn("code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode)
            Me.columntnumber = New Global.System.Data.DataColumn("tnumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntnumber)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncode}, true))
            Me.columncode.AllowDBNull = false
            Me.columncode.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAutoTransitionsRow() As AutoTransitionsRow
            Return CType(Me.NewRow,AutoTransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AutoTransitionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AutoTransitionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AutoTransitionsRowChangedEvent) Is Nothing) Then
                RaiseEvent AutoTransitionsRowChanged(Me, New AutoTransitionsRowChangeEvent(CType(e.Row,AutoTransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AutoTransitionsRowChangingEvent) Is Nothing) Then
                RaiseEvent AutoTransitionsRowChanging(Me, New AutoTransitionsRowChangeEvent(CType(e.Row,AutoTransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AutoTransitionsRowDeletedEvent) Is Nothing) Then
                RaiseEvent AutoTransitionsRowDeleted(Me, New AutoTransitionsRowChangeEvent(CType(e.Row,AutoTransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AutoTransitionsRowDeletingEvent) Is Nothing) Then
                RaiseEvent AutoTransitionsRowDeleting(Me, New AutoTransitionsRowChangeEvent(CType(e.Row,AutoTransitionsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAutoTransitionsRow(ByVal row As AutoTransitionsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "AutoTransitionsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class State_HistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columntransition_code As Global.System.Data.DataColumn
        
        Private columnentered_datetime As Global.System.Data.DataColumn
        
        Private columnexited_datetime As Global.System.Data.DataColumn
        
        Private columnreason As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnFromStateDesc As Global.System.Data.DataColumn
        
        Private columnToStateDesc As Global.System.Data.DataColumn
        
        Private columnTransistionExplination As Global.System.Data.DataColumn
        
        Private columnsuggestion_level As Global.System.Data.DataColumn
        
        Private columnSuggested As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "State_History"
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
        Public ReadOnly Property transition_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntransition_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property entered_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnentered_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property exited_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexited_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreason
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
        Public ReadOnly Property FromStateDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromStateDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToStateDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToStateDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TransistionExplinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTransistionExplination
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suggestion_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuggestion_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SuggestedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSuggested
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As State_HistoryRow
            Get
                Return CType(Me.Rows(index),State_HistoryRow)
            End Get
        End Property
        
        Public Event State_HistoryRowChanging As State_HistoryRowChangeEventHandler
        
        Public Event State_HistoryRowChanged As State_HistoryRowChangeEventHandler
        
        Public Event State_HistoryRowDeleting As State_HistoryRowChangeEventHandler
        
        Public Event State_HistoryRowDeleted As State_HistoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddState_HistoryRow(ByVal row As State_HistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddState_HistoryRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal transition_code As System.Guid, ByVal entered_datetime As Date, ByVal exited_datetime As Date, ByVal reason As String, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal FromStateDesc As String, ByVal ToStateDesc As String, ByVal TransistionExplination As String, ByVal suggestion_level As String, ByVal Suggested As String) As State_HistoryRow
            Dim rowState_HistoryRow As State_HistoryRow = CType(Me.NewRow,State_HistoryRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, transition_code, entered_datetime, exited_datetime, reason, change_datetime, change_user_id, FromStateDesc, ToStateDesc, TransistionExplination, suggestion_level, Suggested}
            rowState_HistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowState_HistoryRow)
            Return rowState_HistoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As State_HistoryRow
            Return CType(Me.Rows.Find(New Object() {id}),State_HistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As State_HistoryDataTable = CType(MyBase.Clone,State_HistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New State_HistoryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columntransition_code = MyBase.Columns("transition_code")
            Me.columnentered_datetime = MyBase.Columns("entered_datetime")
            Me.columnexited_datetime = MyBase.Columns("exited_datetime")
            Me.columnreason = MyBase.Columns("reason")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnFromStateDesc = MyBase.Columns("FromStateDesc")
            Me.columnToStateDesc = MyBase.Columns("ToStateDesc")
            Me.columnTransistionExplination = MyBase.Columns("TransistionExplination")
            Me.columnsuggestion_level = MyBase.Columns("suggestion_level")
            Me.columnSuggested = MyBase.Columns("Suggested")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columntransition_code = New Global.System.Data.DataColumn("transition_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntransition_code)
            Me.columnentered_datetime = New Global.System.Data.DataColumn("entered_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnentered_datetime)
            Me.columnexited_datetime = New Global.System.Data.DataColumn("exited_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexited_datetime)
            Me.columnreason = New Global.System.Data.DataColumn("reason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnFromStateDesc = New Global.System.Data.DataColumn("FromStateDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromStateDesc)
            Me.columnToStateDesc = New Global.System.Data.DataColumn("ToStateDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToStateDesc)
            Me.columnTransistionExplination = New Global.System.Data.DataColumn("TransistionExplination", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTransistionExplination)
            Me.columnsuggestion_level = New Global.System.Data.DataColumn("suggestion_level", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuggestion_level)
            Me.columnSuggested = New Global.System.Data.DataColumn("Suggested", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuggested)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("DsBabyTransitionsKey1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnbaby_id.AllowDBNull = false
            Me.columntransition_code.AllowDBNull = false
            Me.columnSuggested.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewState_HistoryRow() As State_HistoryRow
            Return CType(Me.NewRow,State_HistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New State_HistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(State_HistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.State_HistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent State_HistoryRowChanged(Me, New State_HistoryRowChangeEvent(CType(e.Row,State_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.State_HistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent State_HistoryRowChanging(Me, New State_HistoryRowChangeEvent(CType(e.Row,State_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.State_HistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent State_HistoryRowDeleted(Me, New State_HistoryRowChangeEvent(CType(e.Row,State_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.State_HistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent State_HistoryRowDeleting(Me, New State_HistoryRowChangeEvent(CType(e.Row,State_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveState_HistoryRow(ByVal row As State_HistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "State_HistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Tracking_Status_HistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnentered_datetime As Global.System.Data.DataColumn
        
        Private columnexited_datetime As Global.System.Data.DataColumn
        
        Private columnreason As Global.System.Data.DataColumn
        
        Private columnfrom_tstatus As Global.System.Data.DataColumn
        
        Private columnto_tstatus As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnFromStatusDesc As Global.System.Data.DataColumn
        
        Private columnToStatusDesc As Global.System.Data.DataColumn
        
        Private columnduring_state As Global.System.Data.DataColumn
        
        Private columnDuringStateDesc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Tracking_Status_History"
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
        Public ReadOnly Property entered_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnentered_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property exited_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnexited_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property reasonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnreason
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property from_tstatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfrom_tstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property to_tstatusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnto_tstatus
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
        Public ReadOnly Property FromStatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFromStatusDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ToStatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnToStatusDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property during_stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnduring_state
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DuringStateDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDuringStateDesc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Tracking_Status_HistoryRow
            Get
                Return CType(Me.Rows(index),Tracking_Status_HistoryRow)
            End Get
        End Property
        
        Public Event Tracking_Status_HistoryRowChanging As Tracking_Status_HistoryRowChangeEventHandler
        
        Public Event Tracking_Status_HistoryRowChanged As Tracking_Status_HistoryRowChangeEventHandler
        
        Public Event Tracking_Status_HistoryRowDeleting As Tracking_Status_HistoryRowChangeEventHandler
        
        Public Event Tracking_Status_HistoryRowDeleted As Tracking_Status_HistoryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTracking_Status_HistoryRow(ByVal row As Tracking_Status_HistoryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTracking_Status_HistoryRow(ByVal id As System.Guid, ByVal baby_id As System.Guid, ByVal entered_datetime As Date, ByVal exited_datetime As Date, ByVal reason As String, ByVal from_tstatus As System.Guid, ByVal to_tstatus As System.Guid, ByVal change_datetime As Date, ByVal change_user_id As String, ByVal FromStatusDesc As String, ByVal ToStatusDesc As String, ByVal during_state As System.Guid, ByVal DuringStateDesc As String) As Tracking_Status_HistoryRow
            Dim rowTracking_Status_HistoryRow As Tracking_Status_HistoryRow = CType(Me.NewRow,Tracking_Status_HistoryRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, entered_datetime, exited_datetime, reason, from_tstatus, to_tstatus, change_datetime, change_user_id, FromStatusDesc, ToStatusDesc, during_state, DuringStateDesc}
            rowTracking_Status_HistoryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTracking_Status_HistoryRow)
            Return rowTracking_Status_HistoryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Tracking_Status_HistoryDataTable = CType(MyBase.Clone,Tracking_Status_HistoryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Tracking_Status_HistoryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnentered_datetime = MyBase.Columns("entered_datetime")
            Me.columnexited_datetime = MyBase.Columns("exited_datetime")
            Me.columnreason = MyBase.Columns("reason")
            Me.columnfrom_tstatus = MyBase.Columns("from_tstatus")
            Me.columnto_tstatus = MyBase.Columns("to_tstatus")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnFromStatusDesc = MyBase.Columns("FromStatusDesc")
            Me.columnToStatusDesc = MyBase.Columns("ToStatusDesc")
            Me.columnduring_state = MyBase.Columns("during_state")
            Me.columnDuringStateDesc = MyBase.Columns("DuringStateDesc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnentered_datetime = New Global.System.Data.DataColumn("entered_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnentered_datetime)
            Me.columnexited_datetime = New Global.System.Data.DataColumn("exited_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnexited_datetime)
            Me.columnreason = New Global.System.Data.DataColumn("reason", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason)
            Me.columnfrom_tstatus = New Global.System.Data.DataColumn("from_tstatus", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfrom_tstatus)
            Me.columnto_tstatus = New Global.System.Data.DataColumn("to_tstatus", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnto_tstatus)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnFromStatusDesc = New Global.System.Data.DataColumn("FromStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFromStatusDesc)
            Me.columnToStatusDesc = New Global.System.Data.DataColumn("ToStatusDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnToStatusDesc)
            Me.columnduring_state = New Global.System.Data.DataColumn("during_state", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnduring_state)
            Me.columnDuringStateDesc = New Global.System.Data.DataColumn("DuringStateDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDuringStateDesc)
            Me.columnid.AllowDBNull = false
            Me.columnbaby_id.AllowDBNull = false
            Me.columnfrom_tstatus.AllowDBNull = false
            Me.columnto_tstatus.AllowDBNull = false
            Me.columnduring_state.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTracking_Status_HistoryRow() As Tracking_Status_HistoryRow
            Return CType(Me.NewRow,Tracking_Status_HistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Tracking_Status_HistoryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Tracking_Status_HistoryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Tracking_Status_HistoryRowChangedEvent) Is Nothing) Then
                RaiseEvent Tracking_Status_HistoryRowChanged(Me, New Tracking_Status_HistoryRowChangeEvent(CType(e.Row,Tracking_Status_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Tracking_Status_HistoryRowChangingEvent) Is Nothing) Then
                RaiseEvent Tracking_Status_HistoryRowChanging(Me, New Tracking_Status_HistoryRowChangeEvent(CType(e.Row,Tracking_Status_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Tracking_Status_HistoryRowDeletedEvent) Is Nothing) Then
                RaiseEvent Tracking_Status_HistoryRowDeleted(Me, New Tracking_Status_HistoryRowChangeEvent(CType(e.Row,Tracking_Status_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Tracking_Status_HistoryRowDeletingEvent) Is Nothing) Then
                RaiseEvent Tracking_Status_HistoryRowDeleting(Me, New Tracking_Status_HistoryRowChangeEvent(CType(e.Row,Tracking_Status_HistoryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTracking_Status_HistoryRow(ByVal row As Tracking_Status_HistoryRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "Tracking_Status_HistoryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Recommended_Action_TemplateDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnaction_type_code As Global.System.Data.DataColumn
        
        Private columnaction_description As Global.System.Data.DataColumn
        
        Private columnrelative_target_date As Global.System.Data.DataColumn
        
        Private columnstate_code As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Recommended_Action_Template"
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
        Public ReadOnly Property action_type_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaction_type_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property action_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaction_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property relative_target_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrelative_target_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property state_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstate_code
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Recommended_Action_TemplateRow
            Get
                Return CType(Me.Rows(index),Recommended_Action_TemplateRow)
            End Get
        End Property
        
        Public Event Recommended_Action_TemplateRowChanging As Recommended_Action_TemplateRowChangeEventHandler
        
        Public Event Recommended_Action_TemplateRowChanged As Recommended_Action_TemplateRowChangeEventHandler
        
        Public Event Recommended_Action_TemplateRowDeleting As Recommended_Action_TemplateRowChangeEventHandler
        
        Public Event Recommended_Action_TemplateRowDeleted As Recommended_Action_TemplateRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRecommended_Action_TemplateRow(ByVal row As Recommended_Action_TemplateRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRecommended_Action_TemplateRow(ByVal id As System.Guid, ByVal action_type_code As System.Guid, ByVal action_description As String, ByVal relative_target_date As Integer, ByVal state_code As System.Guid) As Recommended_Action_TemplateRow
            Dim rowRecommended_Action_TemplateRow As Recommended_Action_TemplateRow = CType(Me.NewRow,Recommended_Action_TemplateRow)
            Dim columnValuesArray() As Object = New Object() {id, action_type_code, action_description, relative_target_date, state_code}
            rowRecommended_Action_TemplateRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRecommended_Action_TemplateRow)
            Return rowRecommended_Action_TemplateRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As Recommended_Action_TemplateRow
            Return CType(Me.Rows.Find(New Object() {id}),Recommended_Action_TemplateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Recommended_Action_TemplateDataTable = CType(MyBase.Clone,Recommended_Action_TemplateDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Recommended_Action_TemplateDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnaction_type_code = MyBase.Columns("action_type_code")
            Me.columnaction_description = MyBase.Columns("action_description")
            Me.columnrelative_target_date = MyBase.Columns("relative_target_date")
            Me.columnstate_code = MyBase.Columns("state_code")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnaction_type_code = New Global.System.Data.DataColumn("action_type_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaction_type_code)
            Me.columnaction_description = New Global.System.Data.DataColumn("action_description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaction_description)
            Me.columnrelative_target_date = New Global.System.Data.DataColumn("relative_target_date", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrelative_target_date)
            Me.columnstate_code = New Global.System.Data.DataColumn("state_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstate_code)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsTemplatesKeyPK", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnaction_type_code.AllowDBNull = false
            Me.columnaction_description.AllowDBNull = false
            Me.columnstate_code.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRecommended_Action_TemplateRow() As Recommended_Action_TemplateRow
            Return CType(Me.NewRow,Recommended_Action_TemplateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Recommended_Action_TemplateRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Recommended_Action_TemplateRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Recommended_Action_TemplateRowChangedEvent) Is Nothing) Then
                RaiseEvent Recommended_Action_TemplateRowChanged(Me, New Recommended_Action_TemplateRowChangeEvent(CType(e.Row,Recommended_Action_TemplateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Recommended_Action_TemplateRowChangingEvent) Is Nothing) Then
                RaiseEvent Recommended_Action_TemplateRowChanging(Me, New Recommended_Action_TemplateRowChangeEvent(CType(e.Row,Recommended_Action_TemplateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Recommended_Action_TemplateRowDeletedEvent) Is Nothing) Then
                RaiseEvent Recommended_Action_TemplateRowDeleted(Me, New Recommended_Action_TemplateRowChangeEvent(CType(e.Row,Recommended_Action_TemplateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Recommended_Action_TemplateRowDeletingEvent) Is Nothing) Then
                RaiseEvent Recommended_Action_TemplateRowDeleting(Me, New Recommended_Action_TemplateRowChangeEvent(CType(e.Row,Recommended_Action_TemplateRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRecommended_Action_TemplateRow(ByVal row As Recommended_Action_TemplateRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "Recommended_Action_TemplateDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class HasRiskDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnHasRisk As Global.System.Data.DataColumn
        
        Private columndeleted As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "HasRisk"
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
        Public ReadOnly Property HasRiskColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHasRisk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeleted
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As HasRiskRow
            Get
                Return CType(Me.Rows(index),HasRiskRow)
            End Get
        End Property
        
        Public Event HasRiskRowChanging As HasRiskRowChangeEventHandler
        
        Public Event HasRiskRowChanged As HasRiskRowChangeEventHandler
        
        Public Event HasRiskRowDeleting As HasRiskRowChangeEventHandler
        
        Public Event HasRiskRowDeleted As HasRiskRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHasRiskRow(ByVal row As HasRiskRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHasRiskRow(ByVal HasRisk As String, ByVal deleted As String) As HasRiskRow
            Dim rowHasRiskRow As HasRiskRow = CType(Me.NewRow,HasRiskRow)
            Dim columnValuesArray() As Object = New Object() {HasRisk, deleted}
            rowHasRiskRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHasRiskRow)
            Return rowHasRiskRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HasRiskDataTable = CType(MyBase.Clone,HasRiskDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HasRiskDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnHasRisk = MyBase.Columns("HasRisk")
            Me.columndeleted = MyBase.Columns("deleted")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnHasRisk = New Global.System.Data.DataColumn("HasRisk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHasRisk)
            Me.columndeleted = New Global.System.Data.DataColumn("deleted", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeleted)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHasRiskRow() As HasRiskRow
            Return CType(Me.NewRow,HasRiskRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HasRiskRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HasRiskRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HasRiskRowChangedEvent) Is Nothing) Then
                RaiseEvent HasRiskRowChanged(Me, New HasRiskRowChangeEvent(CType(e.Row,HasRiskRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HasRiskRowChangingEvent) Is Nothing) Then
                RaiseEvent HasRiskRowChanging(Me, New HasRiskRowChangeEvent(CType(e.Row,HasRiskRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HasRiskRowDeletedEvent) Is Nothing) Then
                RaiseEvent HasRiskRowDeleted(Me, New HasRiskRowChangeEvent(CType(e.Row,HasRiskRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HasRiskRowDeletingEvent) Is Nothing) Then
                RaiseEvent HasRiskRowDeleting(Me, New HasRiskRowChangeEvent(CType(e.Row,HasRiskRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHasRiskRow(ByVal row As HasRiskRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "HasRiskDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class BabyMessagesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnMessage As Global.System.Data.DataColumn
        
        Private columnflag As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BabyMessages"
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
        Public ReadOnly Property MessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property flagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnflag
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BabyMessagesRow
            Get
                Return CType(Me.Rows(index),BabyMessagesRow)
            End Get
        End Property
        
        Public Event BabyMessagesRowChanging As BabyMessagesRowChangeEventHandler
        
        Public Event BabyMessagesRowChanged As BabyMessagesRowChangeEventHandler
        
        Public Event BabyMessagesRowDeleting As BabyMessagesRowChangeEventHandler
        
        Public Event BabyMessagesRowDeleted As BabyMessagesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBabyMessagesRow(ByVal row As BabyMessagesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyMessagesRow(ByVal Message As String, ByVal flag As String) As BabyMessagesRow
            Dim rowBabyMessagesRow As BabyMessagesRow = CType(Me.NewRow,BabyMessagesRow)
            Dim columnValuesArray() As Object = New Object() {Message, flag}
            rowBabyMessagesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBabyMessagesRow)
            Return rowBabyMessagesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BabyMessagesDataTable = CType(MyBase.Clone,BabyMessagesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BabyMessagesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnflag = MyBase.Columns("flag")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnMessage = New Global.System.Data.DataColumn("Message", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage)
            Me.columnflag = New Global.System.Data.DataColumn("flag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnflag)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBabyMessagesRow() As BabyMessagesRow
            Return CType(Me.NewRow,BabyMessagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BabyMessagesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BabyMessagesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BabyMessagesRowChangedEvent) Is Nothing) Then
                RaiseEvent BabyMessagesRowChanged(Me, New BabyMessagesRowChangeEvent(CType(e.Row,BabyMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BabyMessagesRowChangingEvent) Is Nothing) Then
                RaiseEvent BabyMessagesRowChanging(Me, New BabyMessagesRowChangeEvent(CType(e.Row,BabyMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BabyMessagesRowDeletedEvent) Is Nothing) Then
                RaiseEvent BabyMessagesRowDeleted(Me, New BabyMessagesRowChangeEvent(CType(e.Row,BabyMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BabyMessagesRowDeletingEvent) Is Nothing) Then
                RaiseEvent BabyMessagesRowDeleting(Me, New BabyMessagesRowChangeEvent(CType(e.Row,BabyMessagesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBabyMessagesRow(ByVal row As BabyMessagesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsBabyTransitions = New DsBabyTransitions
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
            attribute2.FixedValue = "BabyMessagesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Possible_TransitionsRow
        Inherits Global.System.Data.DataRow
        
        Private tablePossible_Transitions As Possible_TransitionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePossible_Transitions = CType(Me.Table,Possible_TransitionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tablePossible_Transitions.codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tablePossible_Transitions.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property from_state_code() As System.Guid
            Get
                Return CType(Me(Me.tablePossible_Transitions.from_state_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tablePossible_Transitions.from_state_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property to_state_code() As System.Guid
            Get
                Return CType(Me(Me.tablePossible_Transitions.to_state_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tablePossible_Transitions.to_state_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property precendence() As Byte
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.precendenceColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'precendence' in table 'Possible_Transitions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.precendenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property explanation() As String
            Get
                Return CType(Me(Me.tablePossible_Transitions.explanationColumn),String)
            End Get
            Set
                Me(Me.tablePossible_Transitions.explanationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property transition_action() As String
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.transition_actionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'transition_action' in table 'Possible_Transitions' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.transition_actionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suggestion_level() As String
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.suggestion_levelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suggestion_level' in table 'Possible_Transitions' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.suggestion_levelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_obsoleted' in table 'Possible_Transitions' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToStateDesc() As String
            Get
                Return CType(Me(Me.tablePossible_Transitions.ToStateDescColumn),String)
            End Get
            Set
                Me(Me.tablePossible_Transitions.ToStateDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_tstatus_to() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.change_tstatus_toColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_tstatus_to' in table 'Possible_Transitions' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.change_tstatus_toColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsAuto() As String
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.IsAutoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsAuto' in table 'Possible_Transitions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.IsAutoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Suggested() As String
            Get
                Try 
                    Return CType(Me(Me.tablePossible_Transitions.SuggestedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suggested' in table 'Possible_Transitions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePossible_Transitions.SuggestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsprecendenceNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.precendenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetprecendenceNull()
            Me(Me.tablePossible_Transitions.precendenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istransition_actionNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.transition_actionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settransition_actionNull()
            Me(Me.tablePossible_Transitions.transition_actionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuggestion_levelNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.suggestion_levelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuggestion_levelNull()
            Me(Me.tablePossible_Transitions.suggestion_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_obsoletedNull()
            Me(Me.tablePossible_Transitions.date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_tstatus_toNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.change_tstatus_toColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_tstatus_toNull()
            Me(Me.tablePossible_Transitions.change_tstatus_toColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsAutoNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.IsAutoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsAutoNull()
            Me(Me.tablePossible_Transitions.IsAutoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuggestedNull() As Boolean
            Return Me.IsNull(Me.tablePossible_Transitions.SuggestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuggestedNull()
            Me(Me.tablePossible_Transitions.SuggestedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AutoTransitionsRow
        Inherits Global.System.Data.DataRow
        
        Private tableAutoTransitions As AutoTransitionsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAutoTransitions = CType(Me.Table,AutoTransitionsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code() As System.Guid
            Get
                Return CType(Me(Me.tableAutoTransitions.codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableAutoTransitions.codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tnumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAutoTransitions.tnumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tnumber' in table 'AutoTransitions' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAutoTransitions.tnumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstnumberNull() As Boolean
            Return Me.IsNull(Me.tableAutoTransitions.tnumberColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettnumberNull()
            Me(Me.tableAutoTransitions.tnumberColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class State_HistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableState_History As State_HistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableState_History = CType(Me.Table,State_HistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableState_History.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableState_History.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableState_History.baby_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableState_History.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property transition_code() As System.Guid
            Get
                Return CType(Me(Me.tableState_History.transition_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableState_History.transition_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property entered_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableState_History.entered_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'entered_datetime' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.entered_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property exited_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableState_History.exited_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'exited_datetime' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.exited_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reason() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.reasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'reason' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.reasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableState_History.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FromStateDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.FromStateDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FromStateDesc' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.FromStateDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToStateDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.ToStateDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToStateDesc' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.ToStateDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TransistionExplination() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.TransistionExplinationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TransistionExplination' in table 'State_History' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.TransistionExplinationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suggestion_level() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.suggestion_levelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suggestion_level' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.suggestion_levelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Suggested() As String
            Get
                Try 
                    Return CType(Me(Me.tableState_History.SuggestedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Suggested' in table 'State_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableState_History.SuggestedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isentered_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableState_History.entered_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setentered_datetimeNull()
            Me(Me.tableState_History.entered_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isexited_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableState_History.exited_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setexited_datetimeNull()
            Me(Me.tableState_History.exited_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreasonNull() As Boolean
            Return Me.IsNull(Me.tableState_History.reasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreasonNull()
            Me(Me.tableState_History.reasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableState_History.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableState_History.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableState_History.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableState_History.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFromStateDescNull() As Boolean
            Return Me.IsNull(Me.tableState_History.FromStateDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFromStateDescNull()
            Me(Me.tableState_History.FromStateDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsToStateDescNull() As Boolean
            Return Me.IsNull(Me.tableState_History.ToStateDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetToStateDescNull()
            Me(Me.tableState_History.ToStateDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransistionExplinationNull() As Boolean
            Return Me.IsNull(Me.tableState_History.TransistionExplinationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransistionExplinationNull()
            Me(Me.tableState_History.TransistionExplinationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issuggestion_levelNull() As Boolean
            Return Me.IsNull(Me.tableState_History.suggestion_levelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsuggestion_levelNull()
            Me(Me.tableState_History.suggestion_levelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSuggestedNull() As Boolean
            Return Me.IsNull(Me.tableState_History.SuggestedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSuggestedNull()
            Me(Me.tableState_History.SuggestedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Tracking_Status_HistoryRow
        Inherits Global.System.Data.DataRow
        
        Private tableTracking_Status_History As Tracking_Status_HistoryDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableTracking_Status_History = CType(Me.Table,Tracking_Status_HistoryDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableTracking_Status_History.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableTracking_Status_History.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property baby_id() As System.Guid
            Get
                Return CType(Me(Me.tableTracking_Status_History.baby_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableTracking_Status_History.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property entered_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.entered_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'entered_datetime' in table 'Tracking_Status_History' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.entered_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property exited_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.exited_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'exited_datetime' in table 'Tracking_Status_History' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.exited_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property reason() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.reasonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'reason' in table 'Tracking_Status_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.reasonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property from_tstatus() As System.Guid
            Get
                Return CType(Me(Me.tableTracking_Status_History.from_tstatusColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableTracking_Status_History.from_tstatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property to_tstatus() As System.Guid
            Get
                Return CType(Me(Me.tableTracking_Status_History.to_tstatusColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableTracking_Status_History.to_tstatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Tracking_Status_History' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Tracking_Status_History' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FromStatusDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.FromStatusDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FromStatusDesc' in table 'Tracking_Status_History' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.FromStatusDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ToStatusDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.ToStatusDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ToStatusDesc' in table 'Tracking_Status_History' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.ToStatusDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property during_state() As System.Guid
            Get
                Return CType(Me(Me.tableTracking_Status_History.during_stateColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableTracking_Status_History.during_stateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DuringStateDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableTracking_Status_History.DuringStateDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DuringStateDesc' in table 'Tracking_Status_History' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableTracking_Status_History.DuringStateDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isentered_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.entered_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setentered_datetimeNull()
            Me(Me.tableTracking_Status_History.entered_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isexited_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.exited_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setexited_datetimeNull()
            Me(Me.tableTracking_Status_History.exited_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsreasonNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.reasonColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetreasonNull()
            Me(Me.tableTracking_Status_History.reasonColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableTracking_Status_History.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableTracking_Status_History.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFromStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.FromStatusDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFromStatusDescNull()
            Me(Me.tableTracking_Status_History.FromStatusDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsToStatusDescNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.ToStatusDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetToStatusDescNull()
            Me(Me.tableTracking_Status_History.ToStatusDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDuringStateDescNull() As Boolean
            Return Me.IsNull(Me.tableTracking_Status_History.DuringStateDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDuringStateDescNull()
            Me(Me.tableTracking_Status_History.DuringStateDescColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Recommended_Action_TemplateRow
        Inherits Global.System.Data.DataRow
        
        Private tableRecommended_Action_Template As Recommended_Action_TemplateDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRecommended_Action_Template = CType(Me.Table,Recommended_Action_TemplateDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As System.Guid
            Get
                Return CType(Me(Me.tableRecommended_Action_Template.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableRecommended_Action_Template.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property action_type_code() As System.Guid
            Get
                Return CType(Me(Me.tableRecommended_Action_Template.action_type_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableRecommended_Action_Template.action_type_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property action_description() As String
            Get
                Return CType(Me(Me.tableRecommended_Action_Template.action_descriptionColumn),String)
            End Get
            Set
                Me(Me.tableRecommended_Action_Template.action_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property relative_target_date() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableRecommended_Action_Template.relative_target_dateColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'relative_target_date' in table 'Recommended_Action_Templa"& _ 
                            "te' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableRecommended_Action_Template.relative_target_dateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property state_code() As System.Guid
            Get
                Return CType(Me(Me.tableRecommended_Action_Template.state_codeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableRecommended_Action_Template.state_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isrelative_target_dateNull() As Boolean
            Return Me.IsNull(Me.tableRecommended_Action_Template.relative_target_dateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setrelative_target_dateNull()
            Me(Me.tableRecommended_Action_Template.relative_target_dateColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class HasRiskRow
        Inherits Global.System.Data.DataRow
        
        Private tableHasRisk As HasRiskDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHasRisk = CType(Me.Table,HasRiskDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HasRisk() As String
            Get
                Try 
                    Return CType(Me(Me.tableHasRisk.HasRiskColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HasRisk' in table 'HasRisk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHasRisk.HasRiskColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleted() As String
            Get
                Try 
                    Return CType(Me(Me.tableHasRisk.deletedColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleted' in table 'HasRisk' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHasRisk.deletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHasRiskNull() As Boolean
            Return Me.IsNull(Me.tableHasRisk.HasRiskColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHasRiskNull()
            Me(Me.tableHasRisk.HasRiskColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeletedNull() As Boolean
            Return Me.IsNull(Me.tableHasRisk.deletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeletedNull()
            Me(Me.tableHasRisk.deletedColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BabyMessagesRow
        Inherits Global.System.Data.DataRow
        
        Private tableBabyMessages As BabyMessagesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBabyMessages = CType(Me.Table,BabyMessagesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Message() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyMessages.MessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Message' in table 'BabyMessages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyMessages.MessageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property flag() As String
            Get
                Try 
                    Return CType(Me(Me.tableBabyMessages.flagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'flag' in table 'BabyMessages' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBabyMessages.flagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMessageNull() As Boolean
            Return Me.IsNull(Me.tableBabyMessages.MessageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMessageNull()
            Me(Me.tableBabyMessages.MessageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsflagNull() As Boolean
            Return Me.IsNull(Me.tableBabyMessages.flagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetflagNull()
            Me(Me.tableBabyMessages.flagColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class Possible_TransitionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Possible_TransitionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Possible_TransitionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Possible_TransitionsRow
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
    Public Class AutoTransitionsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AutoTransitionsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AutoTransitionsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AutoTransitionsRow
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
    Public Class State_HistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As State_HistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As State_HistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As State_HistoryRow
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
    Public Class Tracking_Status_HistoryRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Tracking_Status_HistoryRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Tracking_Status_HistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Tracking_Status_HistoryRow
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
    Public Class Recommended_Action_TemplateRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Recommended_Action_TemplateRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As Recommended_Action_TemplateRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As Recommended_Action_TemplateRow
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
    Public Class HasRiskRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As HasRiskRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As HasRiskRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As HasRiskRow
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
    Public Class BabyMessagesRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BabyMessagesRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BabyMessagesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BabyMessagesRow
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
