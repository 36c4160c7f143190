Namespace DataAccess
Partial Public Class dsHT4Merge
Inherits BaseDataSet
    
    Partial Public Class TestDataTable
        Inherits System.Data.TypedTableBase(Of TestRow)
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property reason_for_invalidColumn() As System.Data.DataColumn
            Get
                Return Me.columnreason_for_invalid
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property click_vs_toneColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_vs_tone
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property wave_vColumn() As System.Data.DataColumn
            Get
                Return Me.columnwave_v
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property conductionColumn() As System.Data.DataColumn
            Get
                Return Me.columnconduction
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property click_db_levelColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_db_level
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property click_db_level_qualifierColumn() As System.Data.DataColumn
            Get
                Return Me.columnclick_db_level_qualifier
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property equip_test_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnequip_test_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property merge_source_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnmerge_source_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property test_dateColumn() As System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_datetimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_user_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property merge_statusColumn() As System.Data.DataColumn
            Get
                Return Me.columnmerge_status
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ht35_pkeyColumn() As System.Data.DataColumn
            Get
                Return Me.columnht35_pkey
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property scale() As System.Data.DataColumn
            Get
                Return Me.columncscale
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As TestRow
            Get
                Return CType(Me.Rows(index),TestRow)
            End Get
        End Property
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TestRowChanging As TestRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TestRowChanged As TestRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TestRowDeleting As TestRowChangeEventHandler
        
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event TestRowDeleted As TestRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddTestRow(ByVal row As TestRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddTestRow( _
                    ByVal ID As System.Guid,  _
                    ByVal event_id As System.Guid,  _
                    ByVal test_type As String,  _
                    ByVal screener_id As String,  _
                    ByVal ear As String,  _
                    ByVal result As String,  _
                    ByVal test_invalid As String,  _
                    ByVal reason_for_invalid As String,  _
                    ByVal click_vs_tone As String,  _
                    ByVal wave_v As Integer,  _
                    ByVal conduction As String,  _
                    ByVal tymp_probe_frequency As Integer,  _
                    ByVal click_db_level As Integer,  _
                    ByVal click_db_level_qualifier As String,  _
                    ByVal equip_test_id As String,  _
                    ByVal merge_source_id As Integer,  _
                    ByVal test_date As Date,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal merge_status As Byte,  _
                    ByVal ht35_pkey As Integer,  _
                    ByVal scale As String) As TestRow
            Dim rowTestRow As TestRow = CType(Me.NewRow,TestRow)
            Dim columnValuesArray() As Object = New Object() {ID, event_id, test_type, screener_id, ear, result, test_invalid, reason_for_invalid, click_vs_tone, wave_v, conduction, tymp_probe_frequency, click_db_level, click_db_level_qualifier, equip_test_id, merge_source_id, test_date, change_datetime, change_user_id, merge_status, ht35_pkey, scale}
            rowTestRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTestRow)
            Return rowTestRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As System.Guid) As TestRow
            Return CType(Me.Rows.Find(New Object() {ID}),TestRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As TestDataTable = CType(MyBase.Clone,TestDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New TestDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnevent_id = MyBase.Columns("event_id")
            Me.columntest_type = MyBase.Columns("test_type")
            Me.columnscreener_id = MyBase.Columns("screener_id")
            Me.columnear = MyBase.Columns("ear")
            Me.columnresult = MyBase.Columns("result")
            Me.columntest_invalid = MyBase.Columns("test_invalid")
            Me.columnreason_for_invalid = MyBase.Columns("reason_for_invalid")
            Me.columnclick_vs_tone = MyBase.Columns("click_vs_tone")
            Me.columnwave_v = MyBase.Columns("wave_v")
            Me.columnconduction = MyBase.Columns("conduction")
            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")
            Me.columnclick_db_level = MyBase.Columns("click_db_level")
            Me.columnclick_db_level_qualifier = MyBase.Columns("click_db_level_qualifier")
            Me.columnequip_test_id = MyBase.Columns("equip_test_id")
            Me.columnmerge_source_id = MyBase.Columns("merge_source_id")
            Me.columntest_date = MyBase.Columns("test_date")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnmerge_status = MyBase.Columns("merge_status")
            Me.columnht35_pkey = MyBase.Columns("ht35_pkey")
            Me.columncscale = MyBase.Columns("scale")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New System.Data.DataColumn("ID", GetType(System.Guid),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnevent_id = New System.Data.DataColumn("event_id", GetType(System.Guid),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevent_id)
            Me.columntest_type = New System.Data.DataColumn("test_type", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_type)
            Me.columnscreener_id = New System.Data.DataColumn("screener_id", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscreener_id)
            Me.columnear = New System.Data.DataColumn("ear", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnear)
            Me.columnresult = New System.Data.DataColumn("result", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresult)
            Me.columntest_invalid = New System.Data.DataColumn("test_invalid", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_invalid)
            Me.columnreason_for_invalid = New System.Data.DataColumn("reason_for_invalid", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnreason_for_invalid)
            Me.columnclick_vs_tone = New System.Data.DataColumn("click_vs_tone", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_vs_tone)
            Me.columnwave_v = New System.Data.DataColumn("wave_v", GetType(Integer),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwave_v)
            Me.columnconduction = New System.Data.DataColumn("conduction", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconduction)
            Me.columntymp_probe_frequency = New System.Data.DataColumn("tymp_probe_frequency", GetType(Integer),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntymp_probe_frequency)
            Me.columnclick_db_level = New System.Data.DataColumn("click_db_level", GetType(Integer),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_db_level)
            Me.columnclick_db_level_qualifier = New System.Data.DataColumn("click_db_level_qualifier", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnclick_db_level_qualifier)
            Me.columnequip_test_id = New System.Data.DataColumn("equip_test_id", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnequip_test_id)
            Me.columnmerge_source_id = New System.Data.DataColumn("merge_source_id", GetType(Integer),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_source_id)
            Me.columntest_date = New System.Data.DataColumn("test_date", GetType(Date),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntest_date)
            Me.columnchange_datetime = New System.Data.DataColumn("change_datetime", GetType(Date),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New System.Data.DataColumn("change_user_id", GetType(String),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnmerge_status = New System.Data.DataColumn("merge_status", GetType(Byte),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_status)
            Me.columnht35_pkey = New System.Data.DataColumn("ht35_pkey", GetType(Integer),Nothing,System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnht35_pkey)
            Me.columncscale = New System.Data.DataColumn("scale", GetType(String),Nothing,System.Data.MappingType.Element)
            Me.columncscale.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "scale")
            Me.columncscale.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columncscale")
            Me.columncscale.ExtendedProperties.Add("Generator_UserColumnName", "scale")
            MyBase.Columns.Add(Me.columncscale)
            Me.Constraints.Add(New System.Data.UniqueConstraint("dsHT4MergeKey6", New System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnevent_id.AllowDBNull = false
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewTestRow() As TestRow
            Return CType(Me.NewRow,TestRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New TestRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(TestRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TestRowChangedEvent) Is Nothing) Then
                RaiseEvent TestRowChanged(Me, New TestRowChangeEvent(CType(e.Row,TestRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TestRowChangingEvent) Is Nothing) Then
                RaiseEvent TestRowChanging(Me, New TestRowChangeEvent(CType(e.Row,TestRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TestRowDeletedEvent) Is Nothing) Then
                RaiseEvent TestRowDeleted(Me, New TestRowChangeEvent(CType(e.Row,TestRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TestRowDeletingEvent) Is Nothing) Then
                RaiseEvent TestRowDeleting(Me, New TestRowChangeEvent(CType(e.Row,TestRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveTestRow(ByVal row As TestRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsHT4Merge = New dsHT4Merge()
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
            attribute2.FixedValue = "TestDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class TransferDataTable
        Inherits System.Data.TypedTableBase(Of TransferRow)
        
        Private columnid As System.Data.DataColumn
        
        Private columnbaby_id As System.Data.DataColumn
        
        Private columnfrom_facility As System.Data.DataColumn
        
        Private columnto_facility As System.Data.DataColumn
        
        Private columntransfered_date As System.Data.DataColumn
        
        Private columnreason As System.Data.DataColumn
        
        Private columnchange_datetime As System.Data.DataColumn
        
        Private columnchange_user_id As System.Data.DataColumn
        
        Private columnmerge_status As System.Data.DataColumn
        
        Private columnht35_pkey As System.Data.DataColumn
        
        Private columncentralized_db_transfer As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Transfer"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property from_facilityColumn() As System.Data.DataColumn
            Get
                Return Me.columnfrom_facility
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property to_facilityColumn() As System.Data.DataColumn
            Get
                Return Me.columnto_facility
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property transfered_dateColumn() As System.Data.DataColumn
            Get
                Return Me.columntransfered_date
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property reasonColumn() As System.Data.DataColumn
            Get
                Return Me.columnreason
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_datetimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property change_user_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property
        
    End Class
    
End Class
End Namespace
