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
 Global.System.Xml.Serialization.XmlRootAttribute("DsHearingDisposition"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class DsHearingDisposition
    Inherits BaseDataSet
    
    Private tableHearing_Disposition As Hearing_DispositionDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
            If (Not (ds.Tables("Hearing_Disposition")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_DispositionDataTable(ds.Tables("Hearing_Disposition")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.[Add])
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Hearing_Disposition() As Hearing_DispositionDataTable
        Get
            Return Me.tableHearing_Disposition
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As DsHearingDisposition = CType(MyBase.Clone,DsHearingDisposition)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("Hearing_Disposition")) Is Nothing) Then
                MyBase.Tables.Add(New Hearing_DispositionDataTable(ds.Tables("Hearing_Disposition")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.[Add])
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableHearing_Disposition = CType(MyBase.Tables("Hearing_Disposition"),Hearing_DispositionDataTable)
        If (initTable = true) Then
            If (Not (Me.tableHearing_Disposition) Is Nothing) Then
                Me.tableHearing_Disposition.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "DsHearingDisposition"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/DsHearingDisposition.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableHearing_Disposition = New Hearing_DispositionDataTable()
        MyBase.Tables.Add(Me.tableHearing_Disposition)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeHearing_Disposition() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As DsHearingDisposition = New DsHearingDisposition()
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
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub Hearing_DispositionRowChangeEventHandler(ByVal sender As Object, ByVal e As Hearing_DispositionRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Hearing_DispositionDataTable
        Inherits Global.System.Data.TypedTableBase(Of Hearing_DispositionRow)
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnconfirmed As Global.System.Data.DataColumn
        
        Private columnear As Global.System.Data.DataColumn
        
        Private columnconfirmed_by_person_id As Global.System.Data.DataColumn
        
        Private columnconfirmed_by_person_FullName As Global.System.Data.DataColumn
        
        Private columndisposition_type As Global.System.Data.DataColumn
        
        Private columndegree_of_loss As Global.System.Data.DataColumn
        
        Private columnconfiguration_of_loss As Global.System.Data.DataColumn
        
        Private columndate_confirmed As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_code As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_alt_code As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_description As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_date_obsoleted As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_visibility As Global.System.Data.DataColumn
        
        Private columnDegree_of_Loss_list_order As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_code As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_alt_code As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_description As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_date_obsoleted As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_visibility As Global.System.Data.DataColumn
        
        Private columnDisposition_Type_list_order As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_code As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_alt_code As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_description As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_date_obsoleted As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_visibility As Global.System.Data.DataColumn
        
        Private columnConfiguration_of_Loss_list_order As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Hearing_Disposition"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property confirmed_by_person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed_by_person_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property confirmed_by_person_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed_by_person_FullName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property disposition_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndisposition_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property degree_of_lossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndegree_of_loss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property configuration_of_lossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfiguration_of_loss
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property date_confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_confirmed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_user_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_alt_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_alt_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_date_obsoletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_date_obsoleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_visibilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_visibility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Degree_of_Loss_list_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss_list_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_alt_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_alt_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_date_obsoletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_date_obsoleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_visibilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_visibility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Disposition_Type_list_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type_list_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_alt_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_alt_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_description
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_date_obsoletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_date_obsoleted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_visibilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_visibility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Configuration_of_Loss_list_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConfiguration_of_Loss_list_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Hearing_DispositionRow
            Get
                Return CType(Me.Rows(index),Hearing_DispositionRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowChanging As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowChanged As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowDeleting As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Hearing_DispositionRowDeleted As Hearing_DispositionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddHearing_DispositionRow(ByVal row As Hearing_DispositionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddHearing_DispositionRow( _
                    ByVal id As Global.System.Guid,  _
                    ByVal baby_id As Global.System.Guid,  _
                    ByVal confirmed As String,  _
                    ByVal ear As String,  _
                    ByVal confirmed_by_person_id As Global.System.Guid,  _
                    ByVal confirmed_by_person_FullName As String,  _
                    ByVal disposition_type As Global.System.Guid,  _
                    ByVal degree_of_loss As Global.System.Guid,  _
                    ByVal configuration_of_loss As Global.System.Guid,  _
                    ByVal date_confirmed As Date,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal Degree_of_Loss_code As Global.System.Guid,  _
                    ByVal Degree_of_Loss_alt_code As String,  _
                    ByVal Degree_of_Loss_description As String,  _
                    ByVal Degree_of_Loss_date_obsoleted As Date,  _
                    ByVal Degree_of_Loss_visibility As Short,  _
                    ByVal Degree_of_Loss_list_order As Byte,  _
                    ByVal Disposition_Type_code As Global.System.Guid,  _
                    ByVal Disposition_Type_alt_code As String,  _
                    ByVal Disposition_Type_description As String,  _
                    ByVal Disposition_Type_date_obsoleted As Date,  _
                    ByVal Disposition_Type_visibility As Short,  _
                    ByVal Disposition_Type_list_order As Byte,  _
                    ByVal Configuration_of_Loss_code As Global.System.Guid,  _
                    ByVal Configuration_of_Loss_alt_code As String,  _
                    ByVal Configuration_of_Loss_description As String,  _
                    ByVal Configuration_of_Loss_date_obsoleted As Date,  _
                    ByVal Configuration_of_Loss_visibility As Short,  _
                    ByVal Configuration_of_Loss_list_order As Byte) As Hearing_DispositionRow
            Dim rowHearing_DispositionRow As Hearing_DispositionRow = CType(Me.NewRow,Hearing_DispositionRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, confirmed, ear, confirmed_by_person_id, confirmed_by_person_FullName, disposition_type, degree_of_loss, configuration_of_loss, date_confirmed, change_datetime, change_user_id, Degree_of_Loss_code, Degree_of_Loss_alt_code, Degree_of_Loss_description, Degree_of_Loss_date_obsoleted, Degree_of_Loss_visibility, Degree_of_Loss_list_order, Disposition_Type_code, Disposition_Type_alt_code, Disposition_Type_description, Disposition_Type_date_obsoleted, Disposition_Type_visibility, Disposition_Type_list_order, Configuration_of_Loss_code, Configuration_of_Loss_alt_code, Configuration_of_Loss_description, Configuration_of_Loss_date_obsoleted, Configuration_of_Loss_visibility, Configuration_of_Loss_list_order}
            rowHearing_DispositionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHearing_DispositionRow)
            Return rowHearing_DispositionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As Global.System.Guid) As Hearing_DispositionRow
            Return CType(Me.Rows.Find(New Object() {id}),Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Hearing_DispositionDataTable = CType(MyBase.Clone,Hearing_DispositionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Hearing_DispositionDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnconfirmed = MyBase.Columns("confirmed")
            Me.columnear = MyBase.Columns("ear")
            Me.columnconfirmed_by_person_id = MyBase.Columns("confirmed_by_person_id")
            Me.columnconfirmed_by_person_FullName = MyBase.Columns("confirmed_by_person_FullName")
            Me.columndisposition_type = MyBase.Columns("disposition_type")
            Me.columndegree_of_loss = MyBase.Columns("degree_of_loss")
            Me.columnconfiguration_of_loss = MyBase.Columns("configuration_of_loss")
            Me.columndate_confirmed = MyBase.Columns("date_confirmed")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnDegree_of_Loss_code = MyBase.Columns("Degree_of_Loss_code")
            Me.columnDegree_of_Loss_alt_code = MyBase.Columns("Degree_of_Loss_alt_code")
            Me.columnDegree_of_Loss_description = MyBase.Columns("Degree_of_Loss_description")
            Me.columnDegree_of_Loss_date_obsoleted = MyBase.Columns("Degree_of_Loss_date_obsoleted")
            Me.columnDegree_of_Loss_visibility = MyBase.Columns("Degree_of_Loss_visibility")
            Me.columnDegree_of_Loss_list_order = MyBase.Columns("Degree_of_Loss_list_order")
            Me.columnDisposition_Type_code = MyBase.Columns("Disposition_Type_code")
            Me.columnDisposition_Type_alt_code = MyBase.Columns("Disposition_Type_alt_code")
            Me.columnDisposition_Type_description = MyBase.Columns("Disposition_Type_description")
            Me.columnDisposition_Type_date_obsoleted = MyBase.Columns("Disposition_Type_date_obsoleted")
            Me.columnDisposition_Type_visibility = MyBase.Columns("Disposition_Type_visibility")
            Me.columnDisposition_Type_list_order = MyBase.Columns("Disposition_Type_list_order")
            Me.columnConfiguration_of_Loss_code = MyBase.Columns("Configuration_of_Loss_code")
            Me.columnConfiguration_of_Loss_alt_code = MyBase.Columns("Configuration_of_Loss_alt_code")
            Me.columnConfiguration_of_Loss_description = MyBase.Columns("Configuration_of_Loss_description")
            Me.columnConfiguration_of_Loss_date_obsoleted = MyBase.Columns("Configuration_of_Loss_date_obsoleted")
            Me.columnConfiguration_of_Loss_visibility = MyBase.Columns("Configuration_of_Loss_visibility")
            Me.columnConfiguration_of_Loss_list_order = MyBase.Columns("Configuration_of_Loss_list_order")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnconfirmed = New Global.System.Data.DataColumn("confirmed", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed)
            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnconfirmed_by_person_id = New Global.System.Data.DataColumn("confirmed_by_person_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed_by_person_id)
            Me.columnconfirmed_by_person_FullName = New Global.System.Data.DataColumn("confirmed_by_person_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirmed_by_person_FullName)
            Me.columndisposition_type = New Global.System.Data.DataColumn("disposition_type", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndisposition_type)
            Me.columndegree_of_loss = New Global.System.Data.DataColumn("degree_of_loss", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndegree_of_loss)
            Me.columnconfiguration_of_loss = New Global.System.Data.DataColumn("configuration_of_loss", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfiguration_of_loss)
            Me.columndate_confirmed = New Global.System.Data.DataColumn("date_confirmed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_confirmed)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnDegree_of_Loss_code = New Global.System.Data.DataColumn("Degree_of_Loss_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_code)
            Me.columnDegree_of_Loss_alt_code = New Global.System.Data.DataColumn("Degree_of_Loss_alt_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_alt_code)
            Me.columnDegree_of_Loss_description = New Global.System.Data.DataColumn("Degree_of_Loss_description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_description)
            Me.columnDegree_of_Loss_date_obsoleted = New Global.System.Data.DataColumn("Degree_of_Loss_date_obsoleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_date_obsoleted)
            Me.columnDegree_of_Loss_visibility = New Global.System.Data.DataColumn("Degree_of_Loss_visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_visibility)
            Me.columnDegree_of_Loss_list_order = New Global.System.Data.DataColumn("Degree_of_Loss_list_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDegree_of_Loss_list_order)
            Me.columnDisposition_Type_code = New Global.System.Data.DataColumn("Disposition_Type_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_code)
            Me.columnDisposition_Type_alt_code = New Global.System.Data.DataColumn("Disposition_Type_alt_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_alt_code)
            Me.columnDisposition_Type_description = New Global.System.Data.DataColumn("Disposition_Type_description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_description)
            Me.columnDisposition_Type_date_obsoleted = New Global.System.Data.DataColumn("Disposition_Type_date_obsoleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_date_obsoleted)
            Me.columnDisposition_Type_visibility = New Global.System.Data.DataColumn("Disposition_Type_visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_visibility)
            Me.columnDisposition_Type_list_order = New Global.System.Data.DataColumn("Disposition_Type_list_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDisposition_Type_list_order)
            Me.columnConfiguration_of_Loss_code = New Global.System.Data.DataColumn("Configuration_of_Loss_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_code)
            Me.columnConfiguration_of_Loss_alt_code = New Global.System.Data.DataColumn("Configuration_of_Loss_alt_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_alt_code)
            Me.columnConfiguration_of_Loss_description = New Global.System.Data.DataColumn("Configuration_of_Loss_description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_description)
            Me.columnConfiguration_of_Loss_date_obsoleted = New Global.System.Data.DataColumn("Configuration_of_Loss_date_obsoleted", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_date_obsoleted)
            Me.columnConfiguration_of_Loss_visibility = New Global.System.Data.DataColumn("Configuration_of_Loss_visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_visibility)
            Me.columnConfiguration_of_Loss_list_order = New Global.System.Data.DataColumn("Configuration_of_Loss_list_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConfiguration_of_Loss_list_order)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnbaby_id.AllowDBNull = false
            Me.columnconfirmed.AllowDBNull = false
            Me.columndisposition_type.AllowDBNull = false
            Me.columndegree_of_loss.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewHearing_DispositionRow() As Hearing_DispositionRow
            Return CType(Me.NewRow,Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Hearing_DispositionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Hearing_DispositionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Hearing_DispositionRowChangedEvent) Is Nothing) Then
                RaiseEvent Hearing_DispositionRowChanged(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Hearing_DispositionRowChangingEvent) Is Nothing) Then
                RaiseEvent Hearing_DispositionRowChanging(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Hearing_DispositionRowDeletedEvent) Is Nothing) Then
                RaiseEvent Hearing_DispositionRowDeleted(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Hearing_DispositionRowDeletingEvent) Is Nothing) Then
                RaiseEvent Hearing_DispositionRowDeleting(Me, New Hearing_DispositionRowChangeEvent(CType(e.Row,Hearing_DispositionRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveHearing_DispositionRow(ByVal row As Hearing_DispositionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHearingDisposition = New DsHearingDisposition()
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
            attribute2.FixedValue = "Hearing_DispositionDataTable"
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
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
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
    Public Class Hearing_DispositionRow
        Inherits Global.System.Data.DataRow
        
        Private tableHearing_Disposition As Hearing_DispositionDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHearing_Disposition = CType(Me.Table,Hearing_DispositionDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHearing_Disposition.idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHearing_Disposition.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property baby_id() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHearing_Disposition.baby_idColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHearing_Disposition.baby_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confirmed() As String
            Get
                Return CType(Me(Me.tableHearing_Disposition.confirmedColumn),String)
            End Get
            Set
                Me(Me.tableHearing_Disposition.confirmedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ear() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.earColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ear' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.earColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confirmed_by_person_id() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed_by_person_id' in table 'Hearing_Disposition' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property confirmed_by_person_FullName() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.confirmed_by_person_FullNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'confirmed_by_person_FullName' in table 'Hearing_Disposition'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.confirmed_by_person_FullNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property disposition_type() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHearing_Disposition.disposition_typeColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHearing_Disposition.disposition_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property degree_of_loss() As Global.System.Guid
            Get
                Return CType(Me(Me.tableHearing_Disposition.degree_of_lossColumn),Global.System.Guid)
            End Get
            Set
                Me(Me.tableHearing_Disposition.degree_of_lossColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property configuration_of_loss() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.configuration_of_lossColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'configuration_of_loss' in table 'Hearing_Disposition' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.configuration_of_lossColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property date_confirmed() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.date_confirmedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_confirmed' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.date_confirmedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_datetime() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.change_datetimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_datetime' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.change_datetimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property change_user_id() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.change_user_idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'change_user_id' in table 'Hearing_Disposition' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.change_user_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_code() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_code' in table 'Hearing_Disposition' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_alt_code' in table 'Hearing_Disposition' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_alt_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_description() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_description' in table 'Hearing_Disposition' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_date_obsoleted' in table 'Hearing_Disposition'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_visibility() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_visibilityColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_visibility' in table 'Hearing_Disposition' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Degree_of_Loss_list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Degree_of_Loss_list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Degree_of_Loss_list_order' in table 'Hearing_Disposition' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Degree_of_Loss_list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_code() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_code' in table 'Hearing_Disposition' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_alt_code' in table 'Hearing_Disposition' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_alt_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_description() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_description' in table 'Hearing_Disposition' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_date_obsoleted' in table 'Hearing_Disposition'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_visibility() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_visibilityColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_visibility' in table 'Hearing_Disposition' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Disposition_Type_list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Disposition_Type_list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Disposition_Type_list_order' in table 'Hearing_Disposition' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Disposition_Type_list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_code() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_codeColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_code' in table 'Hearing_Disposition' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_alt_code() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_alt_codeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_alt_code' in table 'Hearing_Disposition' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_alt_codeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_description() As String
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_description' in table 'Hearing_Dispositio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_date_obsoleted() As Date
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_date_obsoletedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_date_obsoleted' in table 'Hearing_Disposit"& _ 
                            "ion' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_date_obsoletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_visibility() As Short
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_visibilityColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_visibility' in table 'Hearing_Dispositio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_visibilityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Configuration_of_Loss_list_order() As Byte
            Get
                Try 
                    Return CType(Me(Me.tableHearing_Disposition.Configuration_of_Loss_list_orderColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Configuration_of_Loss_list_order' in table 'Hearing_Dispositio"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHearing_Disposition.Configuration_of_Loss_list_orderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsearNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.earColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetearNull()
            Me(Me.tableHearing_Disposition.earColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfirmed_by_person_idNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.confirmed_by_person_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfirmed_by_person_idNull()
            Me(Me.tableHearing_Disposition.confirmed_by_person_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfirmed_by_person_FullNameNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.confirmed_by_person_FullNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfirmed_by_person_FullNameNull()
            Me(Me.tableHearing_Disposition.confirmed_by_person_FullNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isconfiguration_of_lossNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.configuration_of_lossColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setconfiguration_of_lossNull()
            Me(Me.tableHearing_Disposition.configuration_of_lossColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdate_confirmedNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.date_confirmedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdate_confirmedNull()
            Me(Me.tableHearing_Disposition.date_confirmedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_datetimeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.change_datetimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_datetimeNull()
            Me(Me.tableHearing_Disposition.change_datetimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ischange_user_idNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.change_user_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setchange_user_idNull()
            Me(Me.tableHearing_Disposition.change_user_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_codeNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_alt_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_alt_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_alt_codeNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_descriptionNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_date_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_date_obsoletedNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_visibilityNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_visibilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_visibilityNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_visibilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDegree_of_Loss_list_orderNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Degree_of_Loss_list_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDegree_of_Loss_list_orderNull()
            Me(Me.tableHearing_Disposition.Degree_of_Loss_list_orderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_codeNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_alt_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_alt_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_alt_codeNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_descriptionNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_date_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_date_obsoletedNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_visibilityNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_visibilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_visibilityNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_visibilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDisposition_Type_list_orderNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Disposition_Type_list_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDisposition_Type_list_orderNull()
            Me(Me.tableHearing_Disposition.Disposition_Type_list_orderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_codeNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_alt_codeNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_alt_codeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_alt_codeNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_alt_codeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_descriptionNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_descriptionNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_date_obsoletedNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_date_obsoletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_date_obsoletedNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_date_obsoletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_visibilityNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_visibilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_visibilityNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_visibilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConfiguration_of_Loss_list_orderNull() As Boolean
            Return Me.IsNull(Me.tableHearing_Disposition.Configuration_of_Loss_list_orderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConfiguration_of_Loss_list_orderNull()
            Me(Me.tableHearing_Disposition.Configuration_of_Loss_list_orderColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Hearing_DispositionRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Hearing_DispositionRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Hearing_DispositionRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Hearing_DispositionRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace
