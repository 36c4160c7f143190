Option Strict Off
Option Explicit On

Partial Public Class DsHearingLoss
    Inherits Global.System.Data.DataSet

    Partial Public Class BabyInfoDataTable

        Public Event BabyInfoRowChanged As BabyInfoRowChangeEventHandler

        Public Event BabyInfoRowDeleting As BabyInfoRowChangeEventHandler

        Public Event BabyInfoRowDeleted As BabyInfoRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyInfoRow(ByVal id As System.Guid, ByVal baby_name As String, ByVal birth_date As String, ByVal medical_id As String, ByVal computed_data_baby_id As System.Guid, ByVal stage1_L_TestDate As Date, ByVal stage1_L_TestType As String, ByVal stage1_L_TestResult As String, ByVal stage1_R_TestDate As Date, ByVal stage1_R_TestType As String, ByVal stage1_R_TestResult As String, ByVal stage2_L_TestDate As Date, ByVal stage2_L_TestType As String, ByVal stage2_L_TestResult As String, ByVal stage2_R_TestDate As Date, ByVal stage2_R_TestType As String, ByVal stage2_R_TestResult As String, ByVal baby_tracking_status As String, ByVal HeadResultIn As String, ByVal HeadResultOut As String, ByVal contact_baby_id As System.Guid, ByVal PC_id As System.Guid, ByVal PC_last_name As String, ByVal PC_first_name As String, ByVal PC_ph_number As String, ByVal PC_line_1 As String, ByVal PC_line_2 As String, ByVal PC_line_3 As String, ByVal PC_city As String, ByVal PC_state As String, ByVal PC_zip As String, ByVal PC_language As String, ByVal Age_in_weeks As Integer, ByVal Physician_id As System.Guid, ByVal Physician_last_name As String, ByVal Physician_first_name As String, ByVal birth_facility_name As String, ByVal nursery As String, ByVal milestone_info As String) As BabyInfoRow
            Dim rowBabyInfoRow As BabyInfoRow = CType(Me.NewRow,BabyInfoRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_name, birth_date, medical_id, computed_data_baby_id, stage1_L_TestDate, stage1_L_TestType, stage1_L_TestResult, stage1_R_TestDate, stage1_R_TestType, stage1_R_TestResult, stage2_L_TestDate, stage2_L_TestType, stage2_L_TestResult, stage2_R_TestDate, stage2_R_TestType, stage2_R_TestResult, baby_tracking_status, HeadResultIn, HeadResultOut, contact_baby_id, PC_id, PC_last_name, PC_first_name, PC_ph_number, PC_line_1, PC_line_2, PC_line_3, PC_city, PC_state, PC_zip, PC_language, Age_in_weeks, Physician_id, Physician_last_name, Physician_first_name, birth_facility_name, nursery, milestone_info}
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

            Me.columnmilestone_info = MyBase.Columns("milestone_info")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnid)

            Me.columnbaby_name = New Global.System.Data.DataColumn("baby_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_name)

            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbirth_date)

            Me.columnmedical_id = New Global.System.Data.DataColumn("medical_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmedical_id)

            Me.columncomputed_data_baby_id = New Global.System.Data.DataColumn("computed_data_baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columncomputed_data_baby_id)

            Me.columnstage1_L_TestDate = New Global.System.Data.DataColumn("stage1_L_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_L_TestDate)

            Me.columnstage1_L_TestType = New Global.System.Data.DataColumn("stage1_L_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_L_TestType)

            Me.columnstage1_L_TestResult = New Global.System.Data.DataColumn("stage1_L_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_L_TestResult)

            Me.columnstage1_R_TestDate = New Global.System.Data.DataColumn("stage1_R_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_R_TestDate)

            Me.columnstage1_R_TestType = New Global.System.Data.DataColumn("stage1_R_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_R_TestType)

            Me.columnstage1_R_TestResult = New Global.System.Data.DataColumn("stage1_R_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage1_R_TestResult)

            Me.columnstage2_L_TestDate = New Global.System.Data.DataColumn("stage2_L_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_L_TestDate)

            Me.columnstage2_L_TestType = New Global.System.Data.DataColumn("stage2_L_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_L_TestType)

            Me.columnstage2_L_TestResult = New Global.System.Data.DataColumn("stage2_L_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_L_TestResult)

            Me.columnstage2_R_TestDate = New Global.System.Data.DataColumn("stage2_R_TestDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_R_TestDate)

            Me.columnstage2_R_TestType = New Global.System.Data.DataColumn("stage2_R_TestType", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_R_TestType)

            Me.columnstage2_R_TestResult = New Global.System.Data.DataColumn("stage2_R_TestResult", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage2_R_TestResult)

            Me.columnbaby_tracking_status = New Global.System.Data.DataColumn("baby_tracking_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_tracking_status)

            Me.columnHeadResultIn = New Global.System.Data.DataColumn("HeadResultIn", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnHeadResultIn)

            Me.columnHeadResultOut = New Global.System.Data.DataColumn("HeadResultOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnHeadResultOut)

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

            Me.columnmilestone_info = New Global.System.Data.DataColumn("milestone_info", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmilestone_info)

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
            Dim ds As DsHearingLoss = New DsHearingLoss()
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

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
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
            Return New Inp_summaryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnCategory = MyBase.Columns("Category")

            Me.columnCount = MyBase.Columns("Count")

            Me.columnPercentage = MyBase.Columns("Percentage")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCategory)

            Me.columnCount = New Global.System.Data.DataColumn("Count", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCount)

            Me.columnPercentage = New Global.System.Data.DataColumn("Percentage", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPercentage)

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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInp_summaryRow(ByVal row As Inp_summaryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHearingLoss = New DsHearingLoss()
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
            attribute2.FixedValue = "Inp_summaryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Outp_summaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnCategory As Global.System.Data.DataColumn

        Private columnCount As Global.System.Data.DataColumn

        Private columnPercentage As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Outp_summary"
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Outp_summaryRow
            Get
                Return CType(Me.Rows(index),Outp_summaryRow)
            End Get
        End Property

        Public Event Outp_summaryRowChanging As Outp_summaryRowChangeEventHandler

        Public Event Outp_summaryRowChanged As Outp_summaryRowChangeEventHandler

        Public Event Outp_summaryRowDeleting As Outp_summaryRowChangeEventHandler

        Public Event Outp_summaryRowDeleted As Outp_summaryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOutp_summaryRow(ByVal row As Outp_summaryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOutp_summaryRow(ByVal Category As String, ByVal Count As String, ByVal Percentage As String) As Outp_summaryRow
            Dim rowOutp_summaryRow As Outp_summaryRow = CType(Me.NewRow,Outp_summaryRow)
            Dim columnValuesArray() As Object = New Object() {Category, Count, Percentage}
            rowOutp_summaryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOutp_summaryRow)
            Return rowOutp_summaryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Outp_summaryDataTable = CType(MyBase.Clone,Outp_summaryDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Outp_summaryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnCategory = MyBase.Columns("Category")

            Me.columnCount = MyBase.Columns("Count")

            Me.columnPercentage = MyBase.Columns("Percentage")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnCategory = New Global.System.Data.DataColumn("Category", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCategory)

            Me.columnCount = New Global.System.Data.DataColumn("Count", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnCount)

            Me.columnPercentage = New Global.System.Data.DataColumn("Percentage", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPercentage)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOutp_summaryRow() As Outp_summaryRow
            Return CType(Me.NewRow,Outp_summaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Outp_summaryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Outp_summaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Outp_summaryRowChangedEvent) Is Nothing) Then
                RaiseEvent Outp_summaryRowChanged(Me, New Outp_summaryRowChangeEvent(CType(e.Row,Outp_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Outp_summaryRowChangingEvent) Is Nothing) Then
                RaiseEvent Outp_summaryRowChanging(Me, New Outp_summaryRowChangeEvent(CType(e.Row,Outp_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Outp_summaryRowDeletedEvent) Is Nothing) Then
                RaiseEvent Outp_summaryRowDeleted(Me, New Outp_summaryRowChangeEvent(CType(e.Row,Outp_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Outp_summaryRowDeletingEvent) Is Nothing) Then
                RaiseEvent Outp_summaryRowDeleting(Me, New Outp_summaryRowChangeEvent(CType(e.Row,Outp_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOutp_summaryRow(ByVal row As Outp_summaryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHearingLoss = New DsHearingLoss()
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
            attribute2.FixedValue = "Outp_summaryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Nursery_summaryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnnursery_count As Global.System.Data.DataColumn

        Private columnnursery_level_desc As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Nursery_summary"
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
        Public ReadOnly Property nursery_countColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nursery_level_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_level_desc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Nursery_summaryRow
            Get
                Return CType(Me.Rows(index),Nursery_summaryRow)
            End Get
        End Property

        Public Event Nursery_summaryRowChanging As Nursery_summaryRowChangeEventHandler

        Public Event Nursery_summaryRowChanged As Nursery_summaryRowChangeEventHandler

        Public Event Nursery_summaryRowDeleting As Nursery_summaryRowChangeEventHandler

        Public Event Nursery_summaryRowDeleted As Nursery_summaryRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNursery_summaryRow(ByVal row As Nursery_summaryRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNursery_summaryRow(ByVal nursery_count As Integer, ByVal nursery_level_desc As String) As Nursery_summaryRow
            Dim rowNursery_summaryRow As Nursery_summaryRow = CType(Me.NewRow,Nursery_summaryRow)
            Dim columnValuesArray() As Object = New Object() {nursery_count, nursery_level_desc}
            rowNursery_summaryRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNursery_summaryRow)
            Return rowNursery_summaryRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Nursery_summaryDataTable = CType(MyBase.Clone,Nursery_summaryDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Nursery_summaryDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnnursery_count = MyBase.Columns("nursery_count")

            Me.columnnursery_level_desc = MyBase.Columns("nursery_level_desc")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnnursery_count = New Global.System.Data.DataColumn("nursery_count", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnnursery_count)

            Me.columnnursery_level_desc = New Global.System.Data.DataColumn("nursery_level_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnnursery_level_desc)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNursery_summaryRow() As Nursery_summaryRow
            Return CType(Me.NewRow,Nursery_summaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Nursery_summaryRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Nursery_summaryRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Nursery_summaryRowChangedEvent) Is Nothing) Then
                RaiseEvent Nursery_summaryRowChanged(Me, New Nursery_summaryRowChangeEvent(CType(e.Row,Nursery_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Nursery_summaryRowChangingEvent) Is Nothing) Then
                RaiseEvent Nursery_summaryRowChanging(Me, New Nursery_summaryRowChangeEvent(CType(e.Row,Nursery_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Nursery_summaryRowDeletedEvent) Is Nothing) Then
                RaiseEvent Nursery_summaryRowDeleted(Me, New Nursery_summaryRowChangeEvent(CType(e.Row,Nursery_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Nursery_summaryRowDeletingEvent) Is Nothing) Then
                RaiseEvent Nursery_summaryRowDeleting(Me, New Nursery_summaryRowChangeEvent(CType(e.Row,Nursery_summaryRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNursery_summaryRow(ByVal row As Nursery_summaryRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHearingLoss = New DsHearingLoss()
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
            attribute2.FixedValue = "Nursery_summaryDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class methodDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnmethodDesc As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "method"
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
        Public ReadOnly Property methodDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethodDesc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As methodRow
            Get
                Return CType(Me.Rows(index),methodRow)
            End Get
        End Property

        Public Event methodRowChanging As methodRowChangeEventHandler

        Public Event methodRowChanged As methodRowChangeEventHandler

        Public Event methodRowDeleting As methodRowChangeEventHandler

        Public Event methodRowDeleted As methodRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddmethodRow(ByVal row As methodRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddmethodRow(ByVal methodDesc As String) As methodRow
            Dim rowmethodRow As methodRow = CType(Me.NewRow,methodRow)
            Dim columnValuesArray() As Object = New Object() {methodDesc}
            rowmethodRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowmethodRow)
            Return rowmethodRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As methodDataTable = CType(MyBase.Clone,methodDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New methodDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnmethodDesc = MyBase.Columns("methodDesc")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnmethodDesc = New Global.System.Data.DataColumn("methodDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnmethodDesc)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewmethodRow() As methodRow
            Return CType(Me.NewRow,methodRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New methodRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(methodRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.methodRowChangedEvent) Is Nothing) Then
                RaiseEvent methodRowChanged(Me, New methodRowChangeEvent(CType(e.Row,methodRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.methodRowChangingEvent) Is Nothing) Then
                RaiseEvent methodRowChanging(Me, New methodRowChangeEvent(CType(e.Row,methodRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.methodRowDeletedEvent) Is Nothing) Then
                RaiseEvent methodRowDeleted(Me, New methodRowChangeEvent(CType(e.Row,methodRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.methodRowDeletingEvent) Is Nothing) Then
                RaiseEvent methodRowDeleting(Me, New methodRowChangeEvent(CType(e.Row,methodRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovemethodRow(ByVal row As methodRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsHearingLoss = New DsHearingLoss()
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
            attribute2.FixedValue = "methodDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    Partial Public Class HearingLossResultDataTable

        Private columnconfirmed As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnDegree_of_Loss As Global.System.Data.DataColumn

        Private columnDisposition_Type As Global.System.Data.DataColumn

        Private columndate_confirmed As Global.System.Data.DataColumn

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnconf_age_months As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "HearingLossResult"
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
        Public ReadOnly Property confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirmed
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Degree_of_LossColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDegree_of_Loss
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Disposition_TypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDisposition_Type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_confirmedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_confirmed
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conf_age_monthsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconf_age_months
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As HearingLossResultRow
            Get
                Return CType(Me.Rows(index),HearingLossResultRow)
            End Get
        End Property

        Public Event HearingLossResultRowChanging As HearingLossResultRowChangeEventHandler

        Public Event HearingLossResultRowChanged As HearingLossResultRowChangeEventHandler

        Public Event HearingLossResultRowDeleting As HearingLossResultRowChangeEventHandler

        Public Event HearingLossResultRowDeleted As HearingLossResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHearingLossResultRow(ByVal row As HearingLossResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHearingLossResultRow(ByVal confirmed As String, ByVal ear As String, ByVal Degree_of_Loss As String, ByVal Disposition_Type As String, ByVal date_confirmed As String, ByVal baby_id As Global.System.Guid, ByVal conf_age_months As Integer) As HearingLossResultRow
            Dim rowHearingLossResultRow As HearingLossResultRow = CType(Me.NewRow,HearingLossResultRow)
            Dim columnValuesArray() As Object = New Object() {confirmed, ear, Degree_of_Loss, Disposition_Type, date_confirmed, baby_id, conf_age_months}
            rowHearingLossResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHearingLossResultRow)
            Return rowHearingLossResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HearingLossResultDataTable = CType(MyBase.Clone,HearingLossResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HearingLossResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnconfirmed = MyBase.Columns("confirmed")

            Me.columnear = MyBase.Columns("ear")

            Me.columnDegree_of_Loss = MyBase.Columns("Degree_of_Loss")

            Me.columnDisposition_Type = MyBase.Columns("Disposition_Type")

            Me.columndate_confirmed = MyBase.Columns("date_confirmed")

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnconf_age_months = MyBase.Columns("conf_age_months")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnconfirmed = New Global.System.Data.DataColumn("confirmed", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnconfirmed)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnDegree_of_Loss = New Global.System.Data.DataColumn("Degree_of_Loss", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnDegree_of_Loss)

            Me.columnDisposition_Type = New Global.System.Data.DataColumn("Disposition_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnDisposition_Type)

            Me.columndate_confirmed = New Global.System.Data.DataColumn("date_confirmed", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndate_confirmed)

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnconf_age_months = New Global.System.Data.DataColumn("conf_age_months", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnconf_age_months)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHearingLossResultRow() As HearingLossResultRow
            Return CType(Me.NewRow,HearingLossResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HearingLossResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HearingLossResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.HearingLossResultRowChangedEvent) Is Nothing) Then
                RaiseEvent HearingLossResultRowChanged(Me, New HearingLossResultRowChangeEvent(CType(e.Row,HearingLossResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.HearingLossResultRowChangingEvent) Is Nothing) Then
                RaiseEvent HearingLossResultRowChanging(Me, New HearingLossResultRowChangeEvent(CType(e.Row,HearingLossResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.HearingLossResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent HearingLossResultRowDeleted(Me, New HearingLossResultRowChangeEvent(CType(e.Row,HearingLossResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.HearingLossResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent HearingLossResultRowDeleting(Me, New HearingLossResultRowChangeEvent(CType(e.Row,HearingLossResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHearingLossResultRow(ByVal row As HearingLossResultRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

End Class
