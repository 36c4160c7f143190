Option Strict Off
Option Explicit On

Partial Public Class DsInpOutpScreening
    Inherits Global.System.Data.DataSet
    
    Partial Public Class BabyInfoDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyInfoRow( _
                    ByVal id As System.Guid,  _
                    ByVal baby_name As String,  _
                    ByVal birth_date As String,  _
                    ByVal medical_id As String,  _
                    ByVal computed_data_baby_id As System.Guid,  _
                    ByVal stage1_L_TestDate As Date,  _
                    ByVal stage1_L_TestType As String,  _
                    ByVal stage1_L_TestResult As String,  _
                    ByVal stage1_R_TestDate As Date,  _
                    ByVal stage1_R_TestType As String,  _
                    ByVal stage1_R_TestResult As String,  _
                    ByVal stage2_L_TestDate As Date,  _
                    ByVal stage2_L_TestType As String,  _
                    ByVal stage2_L_TestResult As String,  _
                    ByVal stage2_R_TestDate As Date,  _
                    ByVal stage2_R_TestType As String,  _
                    ByVal stage2_R_TestResult As String,  _
                    ByVal baby_tracking_status As String,  _
                    ByVal HeadResultIn As String,  _
                    ByVal HeadResultOut As String,  _
                    ByVal contact_baby_id As System.Guid,  _
                    ByVal PC_id As System.Guid,  _
                    ByVal PC_last_name As String,  _
                    ByVal PC_first_name As String,  _
                    ByVal PC_ph_number As String,  _
                    ByVal PC_line_1 As String,  _
                    ByVal PC_line_2 As String,  _
                    ByVal PC_line_3 As String,  _
                    ByVal PC_city As String,  _
                    ByVal PC_state As String,  _
                    ByVal PC_zip As String,  _
                    ByVal PC_language As String,  _
                    ByVal Age_in_weeks As Integer,  _
                    ByVal Physician_id As System.Guid,  _
                    ByVal Physician_last_name As String,  _
                    ByVal Physician_first_name As String,  _
                    ByVal birth_facility_name As String,  _
                    ByVal nursery As String) As BabyInfoRow
            Dim rowBabyInfoRow As BabyInfoRow = CType(Me.NewRow,BabyInfoRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_name, birth_date, medical_id, computed_data_baby_id, stage1_L_TestDate, stage1_L_TestType, stage1_L_TestResult, stage1_R_TestDate, stage1_R_TestType, stage1_R_TestResult, stage2_L_TestDate, stage2_L_TestType, stage2_L_TestResult, stage2_R_TestDate, stage2_R_TestType, stage2_R_TestResult, baby_tracking_status, HeadResultIn, HeadResultOut, contact_baby_id, PC_id, PC_last_name, PC_first_name, PC_ph_number, PC_line_1, PC_line_2, PC_line_3, PC_city, PC_state, PC_zip, PC_language, Age_in_weeks, Physician_id, Physician_last_name, Physician_first_name, birth_facility_name, nursery}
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
            Return New BabyInfoDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_name = MyBase.Columns("baby_name")
            Me.columnbirth_date = MyBase.Columns("birth_date")
            Me.columnmedical_id = MyBase.Columns("medical_id")
            Me.columncomputed_data_baby_id = MyBase.Columns("computed_data_baby_id")
            Me.columnstage1_L_TestDate = MyBase.Columns("stage1_L_TestDate")
            Me.columnstage1_L_TestType = MyBase.Columns("stage1_L_TestType")
            Me.columnstage1_L_TestResult = MyBase.Columns("stage1_L_TestResult")
            Me.columnstage1_R_TestDate = MyBase.Columns("stage1_R_TestDate")
            Me.columnstage1_R_TestType = MyBase.Columns("stage1_R_TestType")
            Me.columnstage1_R_TestResult = MyBase.Columns("stage1_R_TestResult")
            Me.columnstage2_L_TestDate = MyBase.Columns("stage2_L_TestDate")
            Me.columnstage2_L_TestType = MyBase.Columns("stage2_L_TestType")
            Me.columnstage2_L_TestResult = MyBase.Columns("stage2_L_TestResult")
            Me.columnstage2_R_TestDate = MyBase.Columns("stage2_R_TestDate")
            Me.columnstage2_R_TestType = MyBase.Columns("stage2_R_TestType")
            Me.columnstage2_R_TestResult = MyBase.Columns("stage2_R_TestResult")
            Me.columnbaby_tracking_status = MyBase.Columns("baby_tracking_status")
            Me.columnHeadResultIn = MyBase.Columns("HeadResultIn")
            Me.columnHeadResultOut = MyBase.Columns("HeadResultOut")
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnbaby_name = New Global.System.Data.DataColumn("baby_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_name)
            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_date)
            Me.columnmedical_id = New Global.System.Data.DataColumn("medical_id", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmedical_id)
            Me.columncomputed_data_baby_id = New Global.System.Data.DataColumn("computed_data_baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomputed_data_baby_id)
            Me.columnstage1_L_TestDate = New Global.System.Data.DataColumn("stage1_L_TestDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestDate)
            Me.columnstage1_L_TestType = New Global.System.Data.DataColumn("stage1_L_TestType", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestType)
            Me.columnstage1_L_TestResult = New Global.System.Data.DataColumn("stage1_L_TestResult", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_L_TestResult)
            Me.columnstage1_R_TestDate = New Global.System.Data.DataColumn("stage1_R_TestDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestDate)
            Me.columnstage1_R_TestType = New Global.System.Data.DataColumn("stage1_R_TestType", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestType)
            Me.columnstage1_R_TestResult = New Global.System.Data.DataColumn("stage1_R_TestResult", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage1_R_TestResult)
            Me.columnstage2_L_TestDate = New Global.System.Data.DataColumn("stage2_L_TestDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestDate)
            Me.columnstage2_L_TestType = New Global.System.Data.DataColumn("stage2_L_TestType", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestType)
            Me.columnstage2_L_TestResult = New Global.System.Data.DataColumn("stage2_L_TestResult", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_L_TestResult)
            Me.columnstage2_R_TestDate = New Global.System.Data.DataColumn("stage2_R_TestDate", GetType(Global.System.DateTime), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestDate)
            Me.columnstage2_R_TestType = New Global.System.Data.DataColumn("stage2_R_TestType", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestType)
            Me.columnstage2_R_TestResult = New Global.System.Data.DataColumn("stage2_R_TestResult", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstage2_R_TestResult)
            Me.columnbaby_tracking_status = New Global.System.Data.DataColumn("baby_tracking_status", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_tracking_status)
            Me.columnHeadResultIn = New Global.System.Data.DataColumn("HeadResultIn", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeadResultIn)
            Me.columnHeadResultOut = New Global.System.Data.DataColumn("HeadResultOut", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHeadResultOut)
            Me.columncontact_baby_id = New Global.System.Data.DataColumn("contact_baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_baby_id)
            Me.columnPC_id = New Global.System.Data.DataColumn("PC_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_id)
            Me.columnPC_last_name = New Global.System.Data.DataColumn("PC_last_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_last_name)
            Me.columnPC_first_name = New Global.System.Data.DataColumn("PC_first_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_first_name)
            Me.columnPC_ph_number = New Global.System.Data.DataColumn("PC_ph_number", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_ph_number)
            Me.columnPC_line_1 = New Global.System.Data.DataColumn("PC_line_1", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_1)
            Me.columnPC_line_2 = New Global.System.Data.DataColumn("PC_line_2", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_2)
            Me.columnPC_line_3 = New Global.System.Data.DataColumn("PC_line_3", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_line_3)
            Me.columnPC_city = New Global.System.Data.DataColumn("PC_city", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_city)
            Me.columnPC_state = New Global.System.Data.DataColumn("PC_state", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_state)
            Me.columnPC_zip = New Global.System.Data.DataColumn("PC_zip", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_zip)
            Me.columnPC_language = New Global.System.Data.DataColumn("PC_language", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPC_language)
            Me.columnAge_in_weeks = New Global.System.Data.DataColumn("Age_in_weeks", GetType(Global.System.Int32), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAge_in_weeks)
            Me.columnPhysician_id = New Global.System.Data.DataColumn("Physician_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_id)
            Me.columnPhysician_last_name = New Global.System.Data.DataColumn("Physician_last_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_last_name)
            Me.columnPhysician_first_name = New Global.System.Data.DataColumn("Physician_first_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPhysician_first_name)
            Me.columnbirth_facility_name = New Global.System.Data.DataColumn("birth_facility_name", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_facility_name)
            Me.columnnursery = New Global.System.Data.DataColumn("nursery", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery)
            Me.columnid.AllowDBNull = false
            Me.columnbaby_name.ReadOnly = true
            Me.columnbirth_date.ReadOnly = true
            Me.columncomputed_data_baby_id.AllowDBNull = false
            Me.columnbaby_tracking_status.ReadOnly = true
            Me.columnHeadResultIn.ReadOnly = true
            Me.columnHeadResultOut.ReadOnly = true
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
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsInpOutpScreening = New DsInpOutpScreening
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
            attribute2.FixedValue = "BabyInfoDataTable"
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
    Partial Public Class Inp_summaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnCategory As Global.System.Data.DataColumn
        
        Private columnCount As Global.System.Data.DataColumn
        
        Private columnPercentage As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Inp_summary"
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
        Public ReadOnly Property CountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PercentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentage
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Inp_summaryRow
            Get
                Return CType(Me.Rows(index),Inp_summaryRow)
            End Get
        End Property
        
        Public Event Inp_summaryRowChanging As Inp_summaryRowChangeEventHandler
        
        Public Event Inp_summaryRowChanged As Inp_summaryRowChangeEventHandler
        
        Public Event Inp_summaryRowDeleting As Inp_summaryRowChangeEventHandler
        
        Public Event Inp_summaryRowDeleted As Inp_summaryRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInp_summaryRow(ByVal row As Inp_summaryRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInp_summaryRow(ByVal Category As String, ByVal Count As String, ByVal Percentage As String) As Inp_summaryRow
            Dim rowInp_summaryRow As Inp_summaryRow = CType(Me.NewRow,Inp_summaryRow)
            Dim columnValuesArray() As Object = New Object() {Category, Count, Percentage}
            rowInp_summaryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInp_summaryRow)
            Return rowInp_summaryRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Inp_summaryDataTable = CType(MyBase.Clone,Inp_summaryDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Inp_summaryDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCategory = MyBase.Columns("Category")
            Me.columnCount = MyBase.Columns("Count")
            Me.columnPercentage = MyBase.Columns("Percentage")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategory)
            Me.columnCount = New Global.System.Data.DataColumn("Count", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCount)
            Me.columnPercentage = New Global.System.Data.DataColumn("Percentage", GetType(Global.System.String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPercentage)
            Me.columnCategory.AllowDBNull = false
            Me.columnCount.AllowDBNull = false
            Me.columnPercentage.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInp_summaryRow() As Inp_summaryRow
            Return CType(Me.NewRow,Inp_summaryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Inp_summaryRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Inp_summaryRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Inp_summaryRowChangedEvent) Is Nothing) Then
                RaiseEvent Inp_summaryRowChanged(Me, New Inp_summaryRowChangeEvent(CType(e.Row,Inp_summaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Inp_summaryRowChangingEvent) Is Nothing) Then
                RaiseEvent Inp_summaryRowChanging(Me, New Inp_summaryRowChangeEvent(CType(e.Row,Inp_summaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Inp_summaryRowDeletedEvent) Is Nothing) Then
                RaiseEvent Inp_summaryRowDeleted(Me, New Inp_summaryRowChangeEvent(CType(e.Row,Inp_summaryRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Inp_summaryRowDeletingEvent) Is Nothing) Then
                RaiseEvent Inp_summaryRowDeleting(Me, New Inp_summaryRowChangeEvent(CType(e.Row,Inp_summaryRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
