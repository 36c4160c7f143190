Namespace DataAccess
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(True),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("DsMCRs"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
Partial Public Class DsMCRs
    Inherits BaseDataSet
    
    Private tableprocMCRsListForBaby As procMCRsListForBabyDataTable
    
    Private tableResult_Computation_Method As Result_Computation_MethodDataTable
    
    Private tableTest_Result_Ranking_Rule As Test_Result_Ranking_RuleDataTable
    
    Private tableEHDI_Stage As EHDI_StageDataTable
    
    Private tableTest_Type As Test_TypeDataTable
    
    Private tableTestResults As TestResultsDataTable
    
    Private tableprocTestListForBaby As procTestListForBabyDataTable
    
    Private relationprocTestListForBabyprocMCRsListForBaby As Global.System.Data.DataRelation
    
    Private relationResult_Computation_MethodprocMCRsListForBaby As Global.System.Data.DataRelation
    
    Private relationEHDI_StageResult_Computation_Method As Global.System.Data.DataRelation
    
    Private relationResult_Computation_MethodTest_Result_Ranking_Rule As Global.System.Data.DataRelation
    
    Private relationTestResultsTest_Result_Ranking_Rule As Global.System.Data.DataRelation
    
    Private relationTest_TypeTest_Result_Ranking_Rule As Global.System.Data.DataRelation
    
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
            If (Not (ds.Tables("procMCRsListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procMCRsListForBabyDataTable(ds.Tables("procMCRsListForBaby")))
            End If
            If (Not (ds.Tables("Result_Computation_Method")) Is Nothing) Then
                MyBase.Tables.Add(New Result_Computation_MethodDataTable(ds.Tables("Result_Computation_Method")))
            End If
            If (Not (ds.Tables("Test_Result_Ranking_Rule")) Is Nothing) Then
                MyBase.Tables.Add(New Test_Result_Ranking_RuleDataTable(ds.Tables("Test_Result_Ranking_Rule")))
            End If
            If (Not (ds.Tables("EHDI_Stage")) Is Nothing) Then
                MyBase.Tables.Add(New EHDI_StageDataTable(ds.Tables("EHDI_Stage")))
            End If
            If (Not (ds.Tables("Test_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Test_TypeDataTable(ds.Tables("Test_Type")))
            End If
            If (Not (ds.Tables("TestResults")) Is Nothing) Then
                MyBase.Tables.Add(New TestResultsDataTable(ds.Tables("TestResults")))
            End If
            If (Not (ds.Tables("procTestListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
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
    Public ReadOnly Property procMCRsListForBaby() As procMCRsListForBabyDataTable
        Get
            Return Me.tableprocMCRsListForBaby
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Result_Computation_Method() As Result_Computation_MethodDataTable
        Get
            Return Me.tableResult_Computation_Method
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Test_Result_Ranking_Rule() As Test_Result_Ranking_RuleDataTable
        Get
            Return Me.tableTest_Result_Ranking_Rule
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EHDI_Stage() As EHDI_StageDataTable
        Get
            Return Me.tableEHDI_Stage
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Test_Type() As Test_TypeDataTable
        Get
            Return Me.tableTest_Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TestResults() As TestResultsDataTable
        Get
            Return Me.tableTestResults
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
        Dim cln As DsMCRs = CType(MyBase.Clone,DsMCRs)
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
            If (Not (ds.Tables("procMCRsListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procMCRsListForBabyDataTable(ds.Tables("procMCRsListForBaby")))
            End If
            If (Not (ds.Tables("Result_Computation_Method")) Is Nothing) Then
                MyBase.Tables.Add(New Result_Computation_MethodDataTable(ds.Tables("Result_Computation_Method")))
            End If
            If (Not (ds.Tables("Test_Result_Ranking_Rule")) Is Nothing) Then
                MyBase.Tables.Add(New Test_Result_Ranking_RuleDataTable(ds.Tables("Test_Result_Ranking_Rule")))
            End If
            If (Not (ds.Tables("EHDI_Stage")) Is Nothing) Then
                MyBase.Tables.Add(New EHDI_StageDataTable(ds.Tables("EHDI_Stage")))
            End If
            If (Not (ds.Tables("Test_Type")) Is Nothing) Then
                MyBase.Tables.Add(New Test_TypeDataTable(ds.Tables("Test_Type")))
            End If
            If (Not (ds.Tables("TestResults")) Is Nothing) Then
                MyBase.Tables.Add(New TestResultsDataTable(ds.Tables("TestResults")))
            End If
            If (Not (ds.Tables("procTestListForBaby")) Is Nothing) Then
                MyBase.Tables.Add(New procTestListForBabyDataTable(ds.Tables("procTestListForBaby")))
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
        Me.tableprocMCRsListForBaby = CType(MyBase.Tables("procMCRsListForBaby"),procMCRsListForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocMCRsListForBaby) Is Nothing) Then
                Me.tableprocMCRsListForBaby.InitVars
            End If
        End If
        Me.tableResult_Computation_Method = CType(MyBase.Tables("Result_Computation_Method"),Result_Computation_MethodDataTable)
        If (initTable = true) Then
            If (Not (Me.tableResult_Computation_Method) Is Nothing) Then
                Me.tableResult_Computation_Method.InitVars
            End If
        End If
        Me.tableTest_Result_Ranking_Rule = CType(MyBase.Tables("Test_Result_Ranking_Rule"),Test_Result_Ranking_RuleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTest_Result_Ranking_Rule) Is Nothing) Then
                Me.tableTest_Result_Ranking_Rule.InitVars
            End If
        End If
        Me.tableEHDI_Stage = CType(MyBase.Tables("EHDI_Stage"),EHDI_StageDataTable)
        If (initTable = true) Then
            If (Not (Me.tableEHDI_Stage) Is Nothing) Then
                Me.tableEHDI_Stage.InitVars
            End If
        End If
        Me.tableTest_Type = CType(MyBase.Tables("Test_Type"),Test_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTest_Type) Is Nothing) Then
                Me.tableTest_Type.InitVars
            End If
        End If
        Me.tableTestResults = CType(MyBase.Tables("TestResults"),TestResultsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTestResults) Is Nothing) Then
                Me.tableTestResults.InitVars
            End If
        End If
        Me.tableprocTestListForBaby = CType(MyBase.Tables("procTestListForBaby"),procTestListForBabyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableprocTestListForBaby) Is Nothing) Then
                Me.tableprocTestListForBaby.InitVars
            End If
        End If
        Me.relationprocTestListForBabyprocMCRsListForBaby = Me.Relations("procTestListForBabyprocMCRsListForBaby")
        Me.relationResult_Computation_MethodprocMCRsListForBaby = Me.Relations("Result_Computation_MethodprocMCRsListForBaby")
        Me.relationEHDI_StageResult_Computation_Method = Me.Relations("EHDI_StageResult_Computation_Method")
        Me.relationResult_Computation_MethodTest_Result_Ranking_Rule = Me.Relations("Result_Computation_MethodTest_Result_Ranking_Rule")
        Me.relationTestResultsTest_Result_Ranking_Rule = Me.Relations("TestResultsTest_Result_Ranking_Rule")
        Me.relationTest_TypeTest_Result_Ranking_Rule = Me.Relations("Test_TypeTest_Result_Ranking_Rule")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "DsMCRs"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/dsMCRs.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableprocMCRsListForBaby = New procMCRsListForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocMCRsListForBaby)
        Me.tableResult_Computation_Method = New Result_Computation_MethodDataTable()
        MyBase.Tables.Add(Me.tableResult_Computation_Method)
        Me.tableTest_Result_Ranking_Rule = New Test_Result_Ranking_RuleDataTable()
        MyBase.Tables.Add(Me.tableTest_Result_Ranking_Rule)
        Me.tableEHDI_Stage = New EHDI_StageDataTable()
        MyBase.Tables.Add(Me.tableEHDI_Stage)
        Me.tableTest_Type = New Test_TypeDataTable()
        MyBase.Tables.Add(Me.tableTest_Type)
        Me.tableTestResults = New TestResultsDataTable()
        MyBase.Tables.Add(Me.tableTestResults)
        Me.tableprocTestListForBaby = New procTestListForBabyDataTable()
        MyBase.Tables.Add(Me.tableprocTestListForBaby)
        Dim fkc As Global.System.Data.ForeignKeyConstraint
        fkc = New Global.System.Data.ForeignKeyConstraint("procTestListForBabyprocMCRsListForBaby", New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.test_idColumn}, New Global.System.Data.DataColumn() {Me.tableprocMCRsListForBaby.test_idColumn})
        Me.tableprocMCRsListForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("Result_Computation_MethodprocMCRsListForBaby", New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocMCRsListForBaby.used_method_idColumn})
        Me.tableprocMCRsListForBaby.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("EHDI_StageResult_Computation_Method", New Global.System.Data.DataColumn() {Me.tableEHDI_Stage.codeColumn}, New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.state_codeColumn})
        Me.tableResult_Computation_Method.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("Result_Computation_MethodTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.idColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.method_idColumn})
        Me.tableTest_Result_Ranking_Rule.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("TestResultsTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableTestResults.codeColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.test_result_codeColumn})
        Me.tableTest_Result_Ranking_Rule.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        fkc = New Global.System.Data.ForeignKeyConstraint("Test_TypeTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableTest_Type.codeColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.test_type_codeColumn})
        Me.tableTest_Result_Ranking_Rule.Constraints.Add(fkc)
        fkc.AcceptRejectRule = Global.System.Data.AcceptRejectRule.None
        fkc.DeleteRule = Global.System.Data.Rule.Cascade
        fkc.UpdateRule = Global.System.Data.Rule.Cascade
        Me.relationprocTestListForBabyprocMCRsListForBaby = New Global.System.Data.DataRelation("procTestListForBabyprocMCRsListForBaby", New Global.System.Data.DataColumn() {Me.tableprocTestListForBaby.test_idColumn}, New Global.System.Data.DataColumn() {Me.tableprocMCRsListForBaby.test_idColumn}, false)
        Me.Relations.Add(Me.relationprocTestListForBabyprocMCRsListForBaby)
        Me.relationResult_Computation_MethodprocMCRsListForBaby = New Global.System.Data.DataRelation("Result_Computation_MethodprocMCRsListForBaby", New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.idColumn}, New Global.System.Data.DataColumn() {Me.tableprocMCRsListForBaby.used_method_idColumn}, false)
        Me.Relations.Add(Me.relationResult_Computation_MethodprocMCRsListForBaby)
        Me.relationEHDI_StageResult_Computation_Method = New Global.System.Data.DataRelation("EHDI_StageResult_Computation_Method", New Global.System.Data.DataColumn() {Me.tableEHDI_Stage.codeColumn}, New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.state_codeColumn}, false)
        Me.Relations.Add(Me.relationEHDI_StageResult_Computation_Method)
        Me.relationResult_Computation_MethodTest_Result_Ranking_Rule = New Global.System.Data.DataRelation("Result_Computation_MethodTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableResult_Computation_Method.idColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.method_idColumn}, false)
        Me.Relations.Add(Me.relationResult_Computation_MethodTest_Result_Ranking_Rule)
        Me.relationTestResultsTest_Result_Ranking_Rule = New Global.System.Data.DataRelation("TestResultsTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableTestResults.codeColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.test_result_codeColumn}, false)
        Me.Relations.Add(Me.relationTestResultsTest_Result_Ranking_Rule)
        Me.relationTest_TypeTest_Result_Ranking_Rule = New Global.System.Data.DataRelation("Test_TypeTest_Result_Ranking_Rule", New Global.System.Data.DataColumn() {Me.tableTest_Type.codeColumn}, New Global.System.Data.DataColumn() {Me.tableTest_Result_Ranking_Rule.test_type_codeColumn}, false)
        Me.Relations.Add(Me.relationTest_TypeTest_Result_Ranking_Rule)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocMCRsListForBaby() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeResult_Computation_Method() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTest_Result_Ranking_Rule() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeEHDI_Stage() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTest_Type() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeTestResults() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeprocTestListForBaby() As Boolean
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
        Dim ds As DsMCRs = New DsMCRs()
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
    Partial Public Class procMCRsListForBabyDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnfor_stage_code As Global.System.Data.DataColumn
        
        Private columnis_computed As Global.System.Data.DataColumn
        
        Private columntest_id As Global.System.Data.DataColumn
        
        Private columnfor_ear As Global.System.Data.DataColumn
        
        Private columndate_determined_on As Global.System.Data.DataColumn
        
        Private columnused_method_id As Global.System.Data.DataColumn
        
        Private columndate_obsoleted As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnpreset_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "procMCRsListForBaby"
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
        Public ReadOnly Property for_stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfor_stage_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property is_computedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_computed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property for_earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfor_ear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_determined_onColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_determined_on
            End Get
        End Property
        
        Public Event procMCRsListForBabyRowChanging As procMCRsListForBabyRowChangeEventHandler
        
        Public Event procMCRsListForBabyRowChanged As procMCRsListForBabyRowChangeEventHandler
        
        Public Event procMCRsListForBabyRowDeleting As procMCRsListForBabyRowChangeEventHandler
        
        Public Event procMCRsListForBabyRowDeleted As procMCRsListForBabyRowChangeEventHandler
        
    End Class
    
End Class
End Namespace
