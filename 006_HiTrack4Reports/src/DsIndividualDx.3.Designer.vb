Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet
    
    Partial Public Class RecommendedActionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnis_Person As Global.System.Data.DataColumn
        
        Private columnresp_person_id As Global.System.Data.DataColumn
        
        Private columnresp_person_FName As Global.System.Data.DataColumn
        
        Private columnresp_person_LName As Global.System.Data.DataColumn
        
        Private columnresp_person_name As Global.System.Data.DataColumn
        
        Private columnmed_person_FName As Global.System.Data.DataColumn
        
        Private columnmed_person_LName As Global.System.Data.DataColumn
        
        Private columnmed_person_name As Global.System.Data.DataColumn
        
        Private columnrecom_id As Global.System.Data.DataColumn
        
        Private columnmed_person_id As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnconfirm_date As Global.System.Data.DataColumn
        
        Private columnrecom_date As Global.System.Data.DataColumn
        
        Private columnaction_type_code As Global.System.Data.DataColumn
        
        Private columndescription As Global.System.Data.DataColumn
        
        Private columnshortNotes As Global.System.Data.DataColumn
        
        Private columntarget_dy As Global.System.Data.DataColumn
        
        Private columntarget_mo As Global.System.Data.DataColumn
        
        Private columntarget_yr As Global.System.Data.DataColumn
        
        Private columndate_status_changed As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columntarget_date_str As Global.System.Data.DataColumn
        
        Private columnstatus_code As Global.System.Data.DataColumn
        
        Private columnstatus As Global.System.Data.DataColumn
        
        Private columnaction_type As Global.System.Data.DataColumn
        
        Private columnbaby_name As Global.System.Data.DataColumn
        
        Public Event RecommendedActionRowChanged As RecommendedActionRowChangeEventHandler
        
        Public Event RecommendedActionRowDeleting As RecommendedActionRowChangeEventHandler
        
        Public Event RecommendedActionRowDeleted As RecommendedActionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRecommendedActionRow(ByVal row As RecommendedActionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRecommendedActionRow( _
                    ByVal is_Person As String,  _
                    ByVal resp_person_id As System.Guid,  _
                    ByVal resp_person_FName As String,  _
                    ByVal resp_person_LName As String,  _
                    ByVal resp_person_name As String,  _
                    ByVal med_person_FName As String,  _
                    ByVal med_person_LName As String,  _
                    ByVal med_person_name As String,  _
                    ByVal recom_id As System.Guid,  _
                    ByVal med_person_id As System.Guid,  _
                    ByVal parentBabyInfoRowByFK_BabyInfo_RecommendedAction As BabyInfoRow,  _
                    ByVal confirm_date As Date,  _
                    ByVal recom_date As Date,  _
                    ByVal action_type_code As System.Guid,  _
                    ByVal description As String,  _
                    ByVal shortNotes As String,  _
                    ByVal target_dy As Short,  _
                    ByVal target_mo As Short,  _
                    ByVal target_yr As Short,  _
                    ByVal date_status_changed As Date,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal target_date_str As String,  _
                    ByVal status_code As System.Guid,  _
                    ByVal status As String,  _
                    ByVal action_type As String,  _
                    ByVal baby_name As String) As RecommendedActionRow
            Dim rowRecommendedActionRow As RecommendedActionRow = CType(Me.NewRow,RecommendedActionRow)
            Dim columnValuesArray() As Object = New Object() {is_Person, resp_person_id, resp_person_FName, resp_person_LName, resp_person_name, med_person_FName, med_person_LName, med_person_name, recom_id, med_person_id, parentBabyInfoRowByFK_BabyInfo_RecommendedAction(4), confirm_date, recom_date, action_type_code, description, shortNotes, target_dy, target_mo, target_yr, date_status_changed, change_datetime, change_user_id, target_date_str, status_code, status, action_type, baby_name}
            rowRecommendedActionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRecommendedActionRow)
            Return rowRecommendedActionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RecommendedActionDataTable = CType(MyBase.Clone,RecommendedActionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RecommendedActionDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnis_Person = MyBase.Columns("is_Person")
            Me.columnresp_person_id = MyBase.Columns("resp_person_id")
            Me.columnresp_person_FName = MyBase.Columns("resp_person_FName")
            Me.columnresp_person_LName = MyBase.Columns("resp_person_LName")
            Me.columnresp_person_name = MyBase.Columns("resp_person_name")
            Me.columnmed_person_FName = MyBase.Columns("med_person_FName")
            Me.columnmed_person_LName = MyBase.Columns("med_person_LName")
            Me.columnmed_person_name = MyBase.Columns("med_person_name")
            Me.columnrecom_id = MyBase.Columns("recom_id")
            Me.columnmed_person_id = MyBase.Columns("med_person_id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnconfirm_date = MyBase.Columns("confirm_date")
            Me.columnrecom_date = MyBase.Columns("recom_date")
            Me.columnaction_type_code = MyBase.Columns("action_type_code")
            Me.columndescription = MyBase.Columns("description")
            Me.columnshortNotes = MyBase.Columns("shortNotes")
            Me.columntarget_dy = MyBase.Columns("target_dy")
            Me.columntarget_mo = MyBase.Columns("target_mo")
            Me.columntarget_yr = MyBase.Columns("target_yr")
            Me.columndate_status_changed = MyBase.Columns("date_status_changed")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columntarget_date_str = MyBase.Columns("target_date_str")
            Me.columnstatus_code = MyBase.Columns("status_code")
            Me.columnstatus = MyBase.Columns("status")
            Me.columnaction_type = MyBase.Columns("action_type")
            Me.columnbaby_name = MyBase.Columns("baby_name")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnis_Person = New Global.System.Data.DataColumn("is_Person", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnis_Person)
            Me.columnresp_person_id = New Global.System.Data.DataColumn("resp_person_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresp_person_id)
            Me.columnresp_person_FName = New Global.System.Data.DataColumn("resp_person_FName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresp_person_FName)
            Me.columnresp_person_LName = New Global.System.Data.DataColumn("resp_person_LName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresp_person_LName)
            Me.columnresp_person_name = New Global.System.Data.DataColumn("resp_person_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresp_person_name)
            Me.columnmed_person_FName = New Global.System.Data.DataColumn("med_person_FName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmed_person_FName)
            Me.columnmed_person_LName = New Global.System.Data.DataColumn("med_person_LName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmed_person_LName)
            Me.columnmed_person_name = New Global.System.Data.DataColumn("med_person_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmed_person_name)
            Me.columnrecom_id = New Global.System.Data.DataColumn("recom_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecom_id)
            Me.columnmed_person_id = New Global.System.Data.DataColumn("med_person_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmed_person_id)
            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_id)
            Me.columnconfirm_date = New Global.System.Data.DataColumn("confirm_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconfirm_date)
            Me.columnrecom_date = New Global.System.Data.DataColumn("recom_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecom_date)
            Me.columnaction_type_code = New Global.System.Data.DataColumn("action_type_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaction_type_code)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.columnshortNotes = New Global.System.Data.DataColumn("shortNotes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshortNotes)
            Me.columntarget_dy = New Global.System.Data.DataColumn("target_dy", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntarget_dy)
            Me.columntarget_mo = New Global.System.Data.DataColumn("target_mo", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntarget_mo)
            Me.columntarget_yr = New Global.System.Data.DataColumn("target_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntarget_yr)
            Me.columndate_status_changed = New Global.System.Data.DataColumn("date_status_changed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_status_changed)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columntarget_date_str = New Global.System.Data.DataColumn("target_date_str", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntarget_date_str)
            Me.columnstatus_code = New Global.System.Data.DataColumn("status_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus_code)
            Me.columnstatus = New Global.System.Data.DataColumn("status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnstatus)
            Me.columnaction_type = New Global.System.Data.DataColumn("action_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaction_type)
            Me.columnbaby_name = New Global.System.Data.DataColumn("baby_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_name)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRecommendedActionRow() As RecommendedActionRow
            Return CType(Me.NewRow,RecommendedActionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RecommendedActionRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RecommendedActionRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent RecommendedActionRowChanged(Me, New RecommendedActionRowChangeEvent(CType(e.Row,RecommendedActionRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent RecommendedActionRowChanging(Me, New RecommendedActionRowChangeEvent(CType(e.Row,RecommendedActionRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent RecommendedActionRowDeleted(Me, New RecommendedActionRowChangeEvent(CType(e.Row,RecommendedActionRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent RecommendedActionRowDeleting(Me, New RecommendedActionRowChangeEvent(CType(e.Row,RecommendedActionRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRecommendedActionRow(ByVal row As RecommendedActionRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DsIndividualDx = New DsIndividualDx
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
            attribute2.FixedValue = "RecommendedActionDataTable"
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
    Partial Public Class EarlyInterventionDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnbaby_id As Global.System.Data.DataColumn
        
        Private columnwith_party_id As Global.System.Data.DataColumn
        
        Private columndate_enrolled As Global.System.Data.DataColumn
        
        Private columnservice As Global.System.Data.DataColumn
        
        Private columnactivities As Global.System.Data.DataColumn
        
        Private columnstatus As Global.System.Data.DataColumn
        
        Private columnstatus_date As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnEnrolledWithName As Global.System.Data.DataColumn
        
        Private columnStatusDesc As Global.System.Data.DataColumn
        
        Private columnServiceDesc As Global.System.Data.DataColumn
        
        Private columnAge_At_Enrollment As Global.System.Data.DataColumn
        
        Private columnprivate_fund As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "EarlyIntervention"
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
        Public ReadOnly Property with_party_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwith_party_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_enrolledColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_enrolled
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property serviceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnservice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property activitiesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnactivities
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property status_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus_date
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
        Public ReadOnly Property EnrolledWithNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnrolledWithName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StatusDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStatusDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Age_At_EnrollmentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAge_At_Enrollment
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property private_fundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprivate_fund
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As EarlyInterventionRow
            Get
                Return CType(Me.Rows(index),EarlyInterventionRow)
            End Get
        End Property
        
        Public Event EarlyInterventionRowChanging As EarlyInterventionRowChangeEventHandler
        
        Public Event EarlyInterventionRowChanged As EarlyInterventionRowChangeEventHandler
        
        Public Event EarlyInterventionRowDeleting As EarlyInterventionRowChangeEventHandler
        
        Public Event EarlyInterventionRowDeleted As EarlyInterventionRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddEarlyInterventionRow(ByVal row As EarlyInterventionRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddEarlyInterventionRow( _
                    ByVal id As System.Guid,  _
                    ByVal parentBabyInfoRowByFK_BabyInfo_EarlyIntervention As BabyInfoRow,  _
                    ByVal with_party_id As System.Guid,  _
                    ByVal date_enrolled As Date,  _
                    ByVal service As System.Guid,  _
                    ByVal activities As String,  _
                    ByVal status As System.Guid,  _
                    ByVal status_date As Date,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal EnrolledWithName As String,  _
                    ByVal StatusDesc As String,  _
                    ByVal ServiceDesc As String,  _
                    ByVal Age_At_Enrollment As Short,  _
                    ByVal private_fund As String) As EarlyInterventionRow
            Dim rowEarlyInterventionRow As EarlyInterventionRow = CType(Me.NewRow,EarlyInterventionRow)
            Dim columnValuesArray() As Object = New Object() {id, parentBabyInfoRowByFK_BabyInfo_EarlyIntervention(4), with_party_id, date_enrolled, service, activities, status, status_date, change_datetime, change_user_id, EnrolledWithName, StatusDesc, ServiceDesc, Age_At_Enrollment, private_fund}
            rowEarlyInterventionRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEarlyInterventionRow)
            Return rowEarlyInterventionRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EarlyInterventionDataTable = CType(MyBase.Clone,EarlyInterventionDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EarlyInterventionDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnbaby_id = MyBase.Columns("baby_id")
            Me.columnwith_party_id = MyBase.Columns("with_party_id")
            Me.columndate_enrolled = MyBase.Columns("date_enrolled")
            Me.columnservice = MyBase.Columns("service")
            Me.columnactivities = MyBase.Columns("activities")
            Me.columnstatus = MyBase.Columns("status")
            Me.columnstatus_date = MyBase.Columns("status_date")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnEnrolledWithName = MyBase.Columns("EnrolledWithName")
            Me.columnStatusDesc = MyBase.Columns("StatusDesc")
            Me.columnServiceDesc = MyBase.Columns("ServiceDesc")
            Me.columnAge_At_Enrollment = MyBase.Columns("Age_At_Enrollment")
            Me.columnprivate_fund = MyBase.Columns("private_fund")
        End Sub
        
    End Class
    
End Class
