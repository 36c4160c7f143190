Partial Public Class DsPhysician
    Inherits Global.System.Data.DataSet
    
    Partial Public Class headerDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsPhysician = New DsPhysician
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
            attribute2.FixedValue = "headerDataTable"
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
    Public Class criteriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columncriteriaName As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "criteria"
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
        Public ReadOnly Property criteriaNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriteriaName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As criteriaRow
            Get
                Return CType(Me.Rows(index),criteriaRow)
            End Get
        End Property
        
        Public Event criteriaRowChanging As criteriaRowChangeEventHandler
        
        Public Event criteriaRowChanged As criteriaRowChangeEventHandler
        
        Public Event criteriaRowDeleting As criteriaRowChangeEventHandler
        
        Public Event criteriaRowDeleted As criteriaRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddcriteriaRow(ByVal row As criteriaRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddcriteriaRow(ByVal criteriaName As String) As criteriaRow
            Dim rowcriteriaRow As criteriaRow = CType(Me.NewRow,criteriaRow)
            Dim columnValuesArray() As Object = New Object() {criteriaName}
            rowcriteriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowcriteriaRow)
            Return rowcriteriaRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public  Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As criteriaDataTable = CType(MyBase.Clone,criteriaDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New criteriaDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncriteriaName = MyBase.Columns("criteriaName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncriteriaName = New Global.System.Data.DataColumn("criteriaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriteriaName)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewcriteriaRow() As criteriaRow
            Return CType(Me.NewRow,criteriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New criteriaRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(criteriaRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.criteriaRowChangedEvent) Is Nothing) Then
                RaiseEvent criteriaRowChanged(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.criteriaRowChangingEvent) Is Nothing) Then
                RaiseEvent criteriaRowChanging(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.criteriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent criteriaRowDeleted(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.criteriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent criteriaRowDeleting(Me, New criteriaRowChangeEvent(CType(e.Row,criteriaRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovecriteriaRow(ByVal row As criteriaRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsPhysician = New DsPhysician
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
            attribute2.FixedValue = "criteriaDataTable"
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
    Partial Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_name As Global.System.Data.DataColumn
        
        Private columnbirth_date As Global.System.Data.DataColumn
        
        Private columnmedical_id As Global.System.Data.DataColumn
        
        Private columncomputed_data_baby_id As Global.System.Data.DataColumn
        
        Private columnstage1_L_TestDate As Global.System.Data.DataColumn
        
        Private columnstage1_L_TestType As Global.System.Data.DataColumn
        
        Private columnstage1_L_TestResult As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestDate As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestType As Global.System.Data.DataColumn
        
        Private columnstage1_R_TestResult As Global.System.Data.DataColumn
        
        Private columnstage2_L_TestDate As Global.System.Data.DataColumn
        
        Private columnstage2_L_TestType As Global.System.Data.DataColumn
        
        Private columnstage2_L_TestResult As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestDate As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestType As Global.System.Data.DataColumn
        
        Private columnstage2_R_TestResult As Global.System.Data.DataColumn
        
        Private columnbaby_tracking_status As Global.System.Data.DataColumn
        
        Private columnHeadResultIn As Global.System.Data.DataColumn
        
        Private columnHeadResultOut As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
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
        Public ReadOnly Property computed_data_baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomputed_data_baby_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_L_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_L_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage1_R_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage1_R_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_L_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_L_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage2_R_TestResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage2_R_TestResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_tracking_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_tracking_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultInColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultIn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HeadResultOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHeadResultOut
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
        
    End Class
    
End Class
