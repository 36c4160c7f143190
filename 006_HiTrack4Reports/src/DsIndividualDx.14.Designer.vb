Option Strict Off
Option Explicit On

Partial Public Class DsIndividualDx
    Inherits Global.System.Data.DataSet

    Partial Public Class BabyInfoDataTable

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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_raceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_race
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ICU_daysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnICU_days
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_tracking_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_tracking_status
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNumber
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property brnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrn
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property relationshipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrelationship
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_ph_numberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_ph_number
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_line_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_line_1
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_line_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_line_2
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_line_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_line_3
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_cityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_city
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_state
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Physician_zipColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPhysician_zip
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBabyInfoRow(ByVal row As BabyInfoRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBabyInfoRow(ByVal BabyInfo_Id As Integer, ByVal baby_last_name As String, ByVal baby_first_name As String, ByVal birth_date As String, ByVal baby_id As Global.System.Guid, ByVal PC_id As Global.System.Guid, ByVal PC_last_name As String, ByVal PC_first_name As String, ByVal PC_ph_number As String, ByVal PC_line_1 As String, ByVal PC_line_2 As String, ByVal PC_line_3 As String, ByVal PC_city As String, ByVal PC_state As String, ByVal PC_zip As String, ByVal PC_language As String, ByVal Age_in_weeks As Integer, ByVal Physician_id As Global.System.Guid, ByVal Physician_last_name As String, ByVal Physician_first_name As String, ByVal birth_facility_name As String, ByVal nursery As String, ByVal baby_race As String, ByVal ICU_days As Byte, ByVal baby_tracking_status As String, ByVal IDNumber As String, ByVal brn As String, ByVal relationship As String, ByVal Physician_ph_number As String, ByVal Physician_line_1 As String, ByVal Physician_line_2 As String, ByVal Physician_line_3 As String, ByVal Physician_city As String, ByVal Physician_state As String, ByVal Physician_zip As String) As BabyInfoRow
            Dim rowBabyInfoRow As BabyInfoRow = CType(Me.NewRow,BabyInfoRow)
            Dim columnValuesArray() As Object = New Object() {BabyInfo_Id, baby_last_name, baby_first_name, birth_date, baby_id, PC_id, PC_last_name, PC_first_name, PC_ph_number, PC_line_1, PC_line_2, PC_line_3, PC_city, PC_state, PC_zip, PC_language, Age_in_weeks, Physician_id, Physician_last_name, Physician_first_name, birth_facility_name, nursery, baby_race, ICU_days, baby_tracking_status, IDNumber, brn, relationship, Physician_ph_number, Physician_line_1, Physician_line_2, Physician_line_3, Physician_city, Physician_state, Physician_zip}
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

            Me.columnBabyInfo_Id = MyBase.Columns("BabyInfo_Id")

            Me.columnbaby_last_name = MyBase.Columns("baby_last_name")

            Me.columnbaby_first_name = MyBase.Columns("baby_first_name")

            Me.columnbirth_date = MyBase.Columns("birth_date")

            Me.columnbaby_id = MyBase.Columns("baby_id")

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

            Me.columnbaby_race = MyBase.Columns("baby_race")

            Me.columnICU_days = MyBase.Columns("ICU_days")

            Me.columnbaby_tracking_status = MyBase.Columns("baby_tracking_status")

            Me.columnIDNumber = MyBase.Columns("IDNumber")

            Me.columnbrn = MyBase.Columns("brn")

            Me.columnrelationship = MyBase.Columns("relationship")

            Me.columnPhysician_ph_number = MyBase.Columns("Physician_ph_number")

            Me.columnPhysician_line_1 = MyBase.Columns("Physician_line_1")

            Me.columnPhysician_line_2 = MyBase.Columns("Physician_line_2")

            Me.columnPhysician_line_3 = MyBase.Columns("Physician_line_3")

            Me.columnPhysician_city = MyBase.Columns("Physician_city")

            Me.columnPhysician_state = MyBase.Columns("Physician_state")

            Me.columnPhysician_zip = MyBase.Columns("Physician_zip")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnBabyInfo_Id = New Global.System.Data.DataColumn("BabyInfo_Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnBabyInfo_Id)

            Me.columnbaby_last_name = New Global.System.Data.DataColumn("baby_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_last_name)

            Me.columnbaby_first_name = New Global.System.Data.DataColumn("baby_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_first_name)

            Me.columnbirth_date = New Global.System.Data.DataColumn("birth_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbirth_date)

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnPC_id = New Global.System.Data.DataColumn("PC_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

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

            Me.columnPhysician_id = New Global.System.Data.DataColumn("Physician_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_id)

            Me.columnPhysician_last_name = New Global.System.Data.DataColumn("Physician_last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_last_name)

            Me.columnPhysician_first_name = New Global.System.Data.DataColumn("Physician_first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_first_name)

            Me.columnbirth_facility_name = New Global.System.Data.DataColumn("birth_facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbirth_facility_name)

            Me.columnnursery = New Global.System.Data.DataColumn("nursery", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnnursery)

            Me.columnbaby_race = New Global.System.Data.DataColumn("baby_race", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_race)

            Me.columnICU_days = New Global.System.Data.DataColumn("ICU_days", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnICU_days)

            Me.columnbaby_tracking_status = New Global.System.Data.DataColumn("baby_tracking_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_tracking_status)

            Me.columnIDNumber = New Global.System.Data.DataColumn("IDNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnIDNumber)

            Me.columnbrn = New Global.System.Data.DataColumn("brn", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbrn)

            Me.columnrelationship = New Global.System.Data.DataColumn("relationship", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnrelationship)

            Me.columnPhysician_ph_number = New Global.System.Data.DataColumn("Physician_ph_number", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_ph_number)

            Me.columnPhysician_line_1 = New Global.System.Data.DataColumn("Physician_line_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_line_1)

            Me.columnPhysician_line_2 = New Global.System.Data.DataColumn("Physician_line_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_line_2)

            Me.columnPhysician_line_3 = New Global.System.Data.DataColumn("Physician_line_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_line_3)

            Me.columnPhysician_city = New Global.System.Data.DataColumn("Physician_city", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_city)

            Me.columnPhysician_state = New Global.System.Data.DataColumn("Physician_state", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_state)

            Me.columnPhysician_zip = New Global.System.Data.DataColumn("Physician_zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnPhysician_zip)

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
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
    Partial Public Class RiskIndicatorsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnindicator_id As Global.System.Data.DataColumn

        Private columnindicator_label As Global.System.Data.DataColumn

        Private columnresult As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RiskIndicators"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property indicator_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnindicator_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property indicator_labelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnindicator_label
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresult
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RiskIndicatorsRow
            Get
                Return CType(Me.Rows(index),RiskIndicatorsRow)
            End Get
        End Property

        Public Event RiskIndicatorsRowChanging As RiskIndicatorsRowChangeEventHandler

        Public Event RiskIndicatorsRowChanged As RiskIndicatorsRowChangeEventHandler

        Public Event RiskIndicatorsRowDeleting As RiskIndicatorsRowChangeEventHandler

        Public Event RiskIndicatorsRowDeleted As RiskIndicatorsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddRiskIndicatorsRow(ByVal row As RiskIndicatorsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddRiskIndicatorsRow(ByVal baby_id As System.Guid, ByVal indicator_id As System.Guid, ByVal indicator_label As String, ByVal result As String) As RiskIndicatorsRow
            Dim rowRiskIndicatorsRow As RiskIndicatorsRow = CType(Me.NewRow,RiskIndicatorsRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, indicator_id, indicator_label, result}
            rowRiskIndicatorsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowRiskIndicatorsRow)
            Return rowRiskIndicatorsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As RiskIndicatorsDataTable = CType(MyBase.Clone,RiskIndicatorsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New RiskIndicatorsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnindicator_id = MyBase.Columns("indicator_id")

            Me.columnindicator_label = MyBase.Columns("indicator_label")

            Me.columnresult = MyBase.Columns("result")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnindicator_id = New Global.System.Data.DataColumn("indicator_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnindicator_id)

            Me.columnindicator_label = New Global.System.Data.DataColumn("indicator_label", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnindicator_label)

            Me.columnresult = New Global.System.Data.DataColumn("result", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnresult)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewRiskIndicatorsRow() As RiskIndicatorsRow
            Return CType(Me.NewRow,RiskIndicatorsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New RiskIndicatorsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(RiskIndicatorsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.RiskIndicatorsRowChangedEvent) Is Nothing) Then
                RaiseEvent RiskIndicatorsRowChanged(Me, New RiskIndicatorsRowChangeEvent(CType(e.Row,RiskIndicatorsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.RiskIndicatorsRowChangingEvent) Is Nothing) Then
                RaiseEvent RiskIndicatorsRowChanging(Me, New RiskIndicatorsRowChangeEvent(CType(e.Row,RiskIndicatorsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.RiskIndicatorsRowDeletedEvent) Is Nothing) Then
                RaiseEvent RiskIndicatorsRowDeleted(Me, New RiskIndicatorsRowChangeEvent(CType(e.Row,RiskIndicatorsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.RiskIndicatorsRowDeletingEvent) Is Nothing) Then
                RaiseEvent RiskIndicatorsRowDeleting(Me, New RiskIndicatorsRowChangeEvent(CType(e.Row,RiskIndicatorsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveRiskIndicatorsRow(ByVal row As RiskIndicatorsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "RiskIndicatorsDataTable"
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
    Partial Public Class InpResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columntest_result_desc As Global.System.Data.DataColumn

        Private columntest_type_desc As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        Private columntymp_probe_frequency As Global.System.Data.DataColumn

        Private columnevent_type As Global.System.Data.DataColumn

        Private columnstage_code As Global.System.Data.DataColumn

        Private columntest_type As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "InpResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_result_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_result_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As InpResultRow
            Get
                Return CType(Me.Rows(index),InpResultRow)
            End Get
        End Property

        Public Event InpResultRowChanging As InpResultRowChangeEventHandler

        Public Event InpResultRowChanged As InpResultRowChangeEventHandler

        Public Event InpResultRowDeleting As InpResultRowChangeEventHandler

        Public Event InpResultRowDeleted As InpResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddInpResultRow(ByVal row As InpResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddInpResultRow(ByVal baby_id As System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal test_date As String, ByVal test_result_desc As String, ByVal test_type_desc As String, ByVal facility_name As String, ByVal Tester_FullName As String, ByVal tymp_probe_frequency As Integer, ByVal event_type As String, ByVal stage_code As System.Guid, ByVal test_type As System.Guid) As InpResultRow
            Dim rowInpResultRow As InpResultRow = CType(Me.NewRow,InpResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, test_date, test_result_desc, test_type_desc, facility_name, Tester_FullName, tymp_probe_frequency, event_type, stage_code, test_type}
            rowInpResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowInpResultRow)
            Return rowInpResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As InpResultDataTable = CType(MyBase.Clone,InpResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New InpResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columntest_result_desc = MyBase.Columns("test_result_desc")

            Me.columntest_type_desc = MyBase.Columns("test_type_desc")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")

            Me.columnevent_type = MyBase.Columns("event_type")

            Me.columnstage_code = MyBase.Columns("stage_code")

            Me.columntest_type = MyBase.Columns("test_type")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columntest_result_desc = New Global.System.Data.DataColumn("test_result_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_result_desc)

            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type_desc)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntymp_probe_frequency)

            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnevent_type)

            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage_code)

            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewInpResultRow() As InpResultRow
            Return CType(Me.NewRow,InpResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New InpResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(InpResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.InpResultRowChangedEvent) Is Nothing) Then
                RaiseEvent InpResultRowChanged(Me, New InpResultRowChangeEvent(CType(e.Row,InpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.InpResultRowChangingEvent) Is Nothing) Then
                RaiseEvent InpResultRowChanging(Me, New InpResultRowChangeEvent(CType(e.Row,InpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.InpResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent InpResultRowDeleted(Me, New InpResultRowChangeEvent(CType(e.Row,InpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.InpResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent InpResultRowDeleting(Me, New InpResultRowChangeEvent(CType(e.Row,InpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveInpResultRow(ByVal row As InpResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "InpResultDataTable"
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
    Partial Public Class OutpResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columntest_result_desc As Global.System.Data.DataColumn

        Private columntest_type_desc As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        Private columntymp_probe_frequency As Global.System.Data.DataColumn

        Private columnevent_type As Global.System.Data.DataColumn

        Private columnstage_code As Global.System.Data.DataColumn

        Private columntest_type As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OutpResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_result_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_result_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OutpResultRow
            Get
                Return CType(Me.Rows(index),OutpResultRow)
            End Get
        End Property

        Public Event OutpResultRowChanging As OutpResultRowChangeEventHandler

        Public Event OutpResultRowChanged As OutpResultRowChangeEventHandler

        Public Event OutpResultRowDeleting As OutpResultRowChangeEventHandler

        Public Event OutpResultRowDeleted As OutpResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOutpResultRow(ByVal row As OutpResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOutpResultRow(ByVal baby_id As System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal test_date As String, ByVal test_result_desc As String, ByVal test_type_desc As String, ByVal facility_name As String, ByVal Tester_FullName As String, ByVal tymp_probe_frequency As Integer, ByVal event_type As String, ByVal stage_code As System.Guid, ByVal test_type As System.Guid) As OutpResultRow
            Dim rowOutpResultRow As OutpResultRow = CType(Me.NewRow,OutpResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, test_date, test_result_desc, test_type_desc, facility_name, Tester_FullName, tymp_probe_frequency, event_type, stage_code, test_type}
            rowOutpResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOutpResultRow)
            Return rowOutpResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OutpResultDataTable = CType(MyBase.Clone,OutpResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OutpResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columntest_result_desc = MyBase.Columns("test_result_desc")

            Me.columntest_type_desc = MyBase.Columns("test_type_desc")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")

            Me.columnevent_type = MyBase.Columns("event_type")

            Me.columnstage_code = MyBase.Columns("stage_code")

            Me.columntest_type = MyBase.Columns("test_type")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columntest_result_desc = New Global.System.Data.DataColumn("test_result_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_result_desc)

            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type_desc)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntymp_probe_frequency)

            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnevent_type)

            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage_code)

            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOutpResultRow() As OutpResultRow
            Return CType(Me.NewRow,OutpResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OutpResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OutpResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OutpResultRowChangedEvent) Is Nothing) Then
                RaiseEvent OutpResultRowChanged(Me, New OutpResultRowChangeEvent(CType(e.Row,OutpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OutpResultRowChangingEvent) Is Nothing) Then
                RaiseEvent OutpResultRowChanging(Me, New OutpResultRowChangeEvent(CType(e.Row,OutpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OutpResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent OutpResultRowDeleted(Me, New OutpResultRowChangeEvent(CType(e.Row,OutpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OutpResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent OutpResultRowDeleting(Me, New OutpResultRowChangeEvent(CType(e.Row,OutpResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOutpResultRow(ByVal row As OutpResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "OutpResultDataTable"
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
    Partial Public Class DxABRResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columnclick_vs_tone_desc As Global.System.Data.DataColumn

        Private columnconduction_desc As Global.System.Data.DataColumn

        Private columndescription_250 As Global.System.Data.DataColumn

        Private columndescription_500 As Global.System.Data.DataColumn

        Private columndescription_1K As Global.System.Data.DataColumn

        Private columndescription_2K As Global.System.Data.DataColumn

        Private columndescription_4K As Global.System.Data.DataColumn

        Private columndescription_waveV As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DxABRResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property click_vs_tone_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnclick_vs_tone_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conduction_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconduction_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_250Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_250
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_500Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_500
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_1KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_1K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_2KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_2K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_4KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_4K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_waveVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_waveV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DxABRResultRow
            Get
                Return CType(Me.Rows(index),DxABRResultRow)
            End Get
        End Property

        Public Event DxABRResultRowChanging As DxABRResultRowChangeEventHandler

        Public Event DxABRResultRowChanged As DxABRResultRowChangeEventHandler

        Public Event DxABRResultRowDeleting As DxABRResultRowChangeEventHandler

        Public Event DxABRResultRowDeleted As DxABRResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDxABRResultRow(ByVal row As DxABRResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDxABRResultRow(ByVal baby_id As System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal click_vs_tone_desc As String, ByVal conduction_desc As String, ByVal description_250 As String, ByVal description_500 As String, ByVal description_1K As String, ByVal description_2K As String, ByVal description_4K As String, ByVal description_waveV As String, ByVal test_date As String, ByVal facility_name As String, ByVal Tester_FullName As String) As DxABRResultRow
            Dim rowDxABRResultRow As DxABRResultRow = CType(Me.NewRow,DxABRResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, click_vs_tone_desc, conduction_desc, description_250, description_500, description_1K, description_2K, description_4K, description_waveV, test_date, facility_name, Tester_FullName}
            rowDxABRResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDxABRResultRow)
            Return rowDxABRResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DxABRResultDataTable = CType(MyBase.Clone,DxABRResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DxABRResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columnclick_vs_tone_desc = MyBase.Columns("click_vs_tone_desc")

            Me.columnconduction_desc = MyBase.Columns("conduction_desc")

            Me.columndescription_250 = MyBase.Columns("description_250")

            Me.columndescription_500 = MyBase.Columns("description_500")

            Me.columndescription_1K = MyBase.Columns("description_1K")

            Me.columndescription_2K = MyBase.Columns("description_2K")

            Me.columndescription_4K = MyBase.Columns("description_4K")

            Me.columndescription_waveV = MyBase.Columns("description_waveV")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columnclick_vs_tone_desc = New Global.System.Data.DataColumn("click_vs_tone_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnclick_vs_tone_desc)

            Me.columnconduction_desc = New Global.System.Data.DataColumn("conduction_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnconduction_desc)

            Me.columndescription_250 = New Global.System.Data.DataColumn("description_250", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_250)

            Me.columndescription_500 = New Global.System.Data.DataColumn("description_500", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_500)

            Me.columndescription_1K = New Global.System.Data.DataColumn("description_1K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_1K)

            Me.columndescription_2K = New Global.System.Data.DataColumn("description_2K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_2K)

            Me.columndescription_4K = New Global.System.Data.DataColumn("description_4K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_4K)

            Me.columndescription_waveV = New Global.System.Data.DataColumn("description_waveV", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_waveV)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDxABRResultRow() As DxABRResultRow
            Return CType(Me.NewRow,DxABRResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DxABRResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DxABRResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DxABRResultRowChangedEvent) Is Nothing) Then
                RaiseEvent DxABRResultRowChanged(Me, New DxABRResultRowChangeEvent(CType(e.Row,DxABRResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DxABRResultRowChangingEvent) Is Nothing) Then
                RaiseEvent DxABRResultRowChanging(Me, New DxABRResultRowChangeEvent(CType(e.Row,DxABRResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.DxABRResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent DxABRResultRowDeleted(Me, New DxABRResultRowChangeEvent(CType(e.Row,DxABRResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.DxABRResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent DxABRResultRowDeleting(Me, New DxABRResultRowChangeEvent(CType(e.Row,DxABRResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDxABRResultRow(ByVal row As DxABRResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "DxABRResultDataTable"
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
    Partial Public Class OAEResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columntest_result_desc As Global.System.Data.DataColumn

        Private columntest_type_desc As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        Private columntymp_probe_frequency As Global.System.Data.DataColumn

        Private columnevent_type As Global.System.Data.DataColumn

        Private columnstage_code As Global.System.Data.DataColumn

        Private columntest_type As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "OAEResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_result_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_result_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As OAEResultRow
            Get
                Return CType(Me.Rows(index),OAEResultRow)
            End Get
        End Property

        Public Event OAEResultRowChanging As OAEResultRowChangeEventHandler

        Public Event OAEResultRowChanged As OAEResultRowChangeEventHandler

        Public Event OAEResultRowDeleting As OAEResultRowChangeEventHandler

        Public Event OAEResultRowDeleted As OAEResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddOAEResultRow(ByVal row As OAEResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddOAEResultRow(ByVal baby_id As System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal test_date As String, ByVal test_result_desc As String, ByVal test_type_desc As String, ByVal facility_name As String, ByVal Tester_FullName As String, ByVal tymp_probe_frequency As Integer, ByVal event_type As String, ByVal stage_code As System.Guid, ByVal test_type As System.Guid) As OAEResultRow
            Dim rowOAEResultRow As OAEResultRow = CType(Me.NewRow,OAEResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, test_date, test_result_desc, test_type_desc, facility_name, Tester_FullName, tymp_probe_frequency, event_type, stage_code, test_type}
            rowOAEResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOAEResultRow)
            Return rowOAEResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OAEResultDataTable = CType(MyBase.Clone,OAEResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OAEResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columntest_result_desc = MyBase.Columns("test_result_desc")

            Me.columntest_type_desc = MyBase.Columns("test_type_desc")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")

            Me.columnevent_type = MyBase.Columns("event_type")

            Me.columnstage_code = MyBase.Columns("stage_code")

            Me.columntest_type = MyBase.Columns("test_type")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columntest_result_desc = New Global.System.Data.DataColumn("test_result_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_result_desc)

            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type_desc)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntymp_probe_frequency)

            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnevent_type)

            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage_code)

            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewOAEResultRow() As OAEResultRow
            Return CType(Me.NewRow,OAEResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New OAEResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(OAEResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OAEResultRowChangedEvent) Is Nothing) Then
                RaiseEvent OAEResultRowChanged(Me, New OAEResultRowChangeEvent(CType(e.Row,OAEResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OAEResultRowChangingEvent) Is Nothing) Then
                RaiseEvent OAEResultRowChanging(Me, New OAEResultRowChangeEvent(CType(e.Row,OAEResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OAEResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent OAEResultRowDeleted(Me, New OAEResultRowChangeEvent(CType(e.Row,OAEResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OAEResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent OAEResultRowDeleting(Me, New OAEResultRowChangeEvent(CType(e.Row,OAEResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveOAEResultRow(ByVal row As OAEResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "OAEResultDataTable"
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
    Partial Public Class TymResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columntest_result_desc As Global.System.Data.DataColumn

        Private columntest_type_desc As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        Private columntymp_probe_frequency As Global.System.Data.DataColumn

        Private columnevent_type As Global.System.Data.DataColumn

        Private columnstage_code As Global.System.Data.DataColumn

        Private columntest_type As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "TymResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_result_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_result_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tymp_probe_frequencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntymp_probe_frequency
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property event_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevent_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As TymResultRow
            Get
                Return CType(Me.Rows(index),TymResultRow)
            End Get
        End Property

        Public Event TymResultRowChanging As TymResultRowChangeEventHandler

        Public Event TymResultRowChanged As TymResultRowChangeEventHandler

        Public Event TymResultRowDeleting As TymResultRowChangeEventHandler

        Public Event TymResultRowDeleted As TymResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddTymResultRow(ByVal row As TymResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddTymResultRow(ByVal baby_id As System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal test_date As String, ByVal test_result_desc As String, ByVal test_type_desc As String, ByVal facility_name As String, ByVal Tester_FullName As String, ByVal tymp_probe_frequency As Integer, ByVal event_type As String, ByVal stage_code As System.Guid, ByVal test_type As System.Guid) As TymResultRow
            Dim rowTymResultRow As TymResultRow = CType(Me.NewRow,TymResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, test_date, test_result_desc, test_type_desc, facility_name, Tester_FullName, tymp_probe_frequency, event_type, stage_code, test_type}
            rowTymResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowTymResultRow)
            Return rowTymResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As TymResultDataTable = CType(MyBase.Clone,TymResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New TymResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columntest_result_desc = MyBase.Columns("test_result_desc")

            Me.columntest_type_desc = MyBase.Columns("test_type_desc")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

            Me.columntymp_probe_frequency = MyBase.Columns("tymp_probe_frequency")

            Me.columnevent_type = MyBase.Columns("event_type")

            Me.columnstage_code = MyBase.Columns("stage_code")

            Me.columntest_type = MyBase.Columns("test_type")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columntest_result_desc = New Global.System.Data.DataColumn("test_result_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_result_desc)

            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type_desc)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

            Me.columntymp_probe_frequency = New Global.System.Data.DataColumn("tymp_probe_frequency", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntymp_probe_frequency)

            Me.columnevent_type = New Global.System.Data.DataColumn("event_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnevent_type)

            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage_code)

            Me.columntest_type = New Global.System.Data.DataColumn("test_type", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewTymResultRow() As TymResultRow
            Return CType(Me.NewRow,TymResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New TymResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(TymResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.TymResultRowChangedEvent) Is Nothing) Then
                RaiseEvent TymResultRowChanged(Me, New TymResultRowChangeEvent(CType(e.Row,TymResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.TymResultRowChangingEvent) Is Nothing) Then
                RaiseEvent TymResultRowChanging(Me, New TymResultRowChangeEvent(CType(e.Row,TymResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.TymResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent TymResultRowDeleted(Me, New TymResultRowChangeEvent(CType(e.Row,TymResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.TymResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent TymResultRowDeleting(Me, New TymResultRowChangeEvent(CType(e.Row,TymResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveTymResultRow(ByVal row As TymResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "TymResultDataTable"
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
    Partial Public Class BehavResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columnconduction_desc As Global.System.Data.DataColumn

        Private columntest_type_desc As Global.System.Data.DataColumn

        Private columndescription_500 As Global.System.Data.DataColumn

        Private columndescription_1K As Global.System.Data.DataColumn

        Private columndescription_2K As Global.System.Data.DataColumn

        Private columndescription_3K As Global.System.Data.DataColumn

        Private columndescription_4K As Global.System.Data.DataColumn

        Private columndescription_6K As Global.System.Data.DataColumn

        Private columndescription_8K As Global.System.Data.DataColumn

        Private columndescription_SRT As Global.System.Data.DataColumn

        Private columndescription_SD As Global.System.Data.DataColumn

        Private columntest_date As Global.System.Data.DataColumn

        Private columnfacility_name As Global.System.Data.DataColumn

        Private columnTester_FullName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "BehavResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property conduction_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconduction_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_type_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_500Column() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_500
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_1KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_1K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_2KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_2K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_3KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_3K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_4KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_4K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_6KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_6K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_8KColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_8K
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_SRTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_SRT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property description_SDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription_SD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property test_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntest_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property facility_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfacility_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Tester_FullNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTester_FullName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As BehavResultRow
            Get
                Return CType(Me.Rows(index),BehavResultRow)
            End Get
        End Property

        Public Event BehavResultRowChanging As BehavResultRowChangeEventHandler

        Public Event BehavResultRowChanged As BehavResultRowChangeEventHandler

        Public Event BehavResultRowDeleting As BehavResultRowChangeEventHandler

        Public Event BehavResultRowDeleted As BehavResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddBehavResultRow(ByVal row As BehavResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddBehavResultRow(ByVal baby_id As Global.System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal conduction_desc As String, ByVal test_type_desc As String, ByVal description_500 As String, ByVal description_1K As String, ByVal description_2K As String, ByVal description_3K As String, ByVal description_4K As String, ByVal description_6K As String, ByVal description_8K As String, ByVal description_SRT As String, ByVal description_SD As String, ByVal test_date As String, ByVal facility_name As String, ByVal Tester_FullName As String) As BehavResultRow
            Dim rowBehavResultRow As BehavResultRow = CType(Me.NewRow,BehavResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, conduction_desc, test_type_desc, description_500, description_1K, description_2K, description_3K, description_4K, description_6K, description_8K, description_SRT, description_SD, test_date, facility_name, Tester_FullName}
            rowBehavResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBehavResultRow)
            Return rowBehavResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BehavResultDataTable = CType(MyBase.Clone,BehavResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BehavResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columnconduction_desc = MyBase.Columns("conduction_desc")

            Me.columntest_type_desc = MyBase.Columns("test_type_desc")

            Me.columndescription_500 = MyBase.Columns("description_500")

            Me.columndescription_1K = MyBase.Columns("description_1K")

            Me.columndescription_2K = MyBase.Columns("description_2K")

            Me.columndescription_3K = MyBase.Columns("description_3K")

            Me.columndescription_4K = MyBase.Columns("description_4K")

            Me.columndescription_6K = MyBase.Columns("description_6K")

            Me.columndescription_8K = MyBase.Columns("description_8K")

            Me.columndescription_SRT = MyBase.Columns("description_SRT")

            Me.columndescription_SD = MyBase.Columns("description_SD")

            Me.columntest_date = MyBase.Columns("test_date")

            Me.columnfacility_name = MyBase.Columns("facility_name")

            Me.columnTester_FullName = MyBase.Columns("Tester_FullName")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columnconduction_desc = New Global.System.Data.DataColumn("conduction_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnconduction_desc)

            Me.columntest_type_desc = New Global.System.Data.DataColumn("test_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_type_desc)

            Me.columndescription_500 = New Global.System.Data.DataColumn("description_500", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_500)

            Me.columndescription_1K = New Global.System.Data.DataColumn("description_1K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_1K)

            Me.columndescription_2K = New Global.System.Data.DataColumn("description_2K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_2K)

            Me.columndescription_3K = New Global.System.Data.DataColumn("description_3K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_3K)

            Me.columndescription_4K = New Global.System.Data.DataColumn("description_4K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_4K)

            Me.columndescription_6K = New Global.System.Data.DataColumn("description_6K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_6K)

            Me.columndescription_8K = New Global.System.Data.DataColumn("description_8K", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_8K)

            Me.columndescription_SRT = New Global.System.Data.DataColumn("description_SRT", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_SRT)

            Me.columndescription_SD = New Global.System.Data.DataColumn("description_SD", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndescription_SD)

            Me.columntest_date = New Global.System.Data.DataColumn("test_date", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntest_date)

            Me.columnfacility_name = New Global.System.Data.DataColumn("facility_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfacility_name)

            Me.columnTester_FullName = New Global.System.Data.DataColumn("Tester_FullName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnTester_FullName)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewBehavResultRow() As BehavResultRow
            Return CType(Me.NewRow,BehavResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BehavResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BehavResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BehavResultRowChangedEvent) Is Nothing) Then
                RaiseEvent BehavResultRowChanged(Me, New BehavResultRowChangeEvent(CType(e.Row,BehavResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BehavResultRowChangingEvent) Is Nothing) Then
                RaiseEvent BehavResultRowChanging(Me, New BehavResultRowChangeEvent(CType(e.Row,BehavResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BehavResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent BehavResultRowDeleted(Me, New BehavResultRowChangeEvent(CType(e.Row,BehavResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BehavResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent BehavResultRowDeleting(Me, New BehavResultRowChangeEvent(CType(e.Row,BehavResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveBehavResultRow(ByVal row As BehavResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "BehavResultDataTable"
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
    Partial Public Class HearingLossResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnconfirmed As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnDegree_of_Loss As Global.System.Data.DataColumn

        Private columnDisposition_Type As Global.System.Data.DataColumn

        Private columndate_confirmed As Global.System.Data.DataColumn

        Private columndate_confirmed_str As Global.System.Data.DataColumn

        Private columnaudiologist As Global.System.Data.DataColumn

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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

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
        Public ReadOnly Property date_confirmed_strColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_confirmed_str
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property audiologistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaudiologist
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
        Public Overloads Function AddHearingLossResultRow(ByVal baby_id As Global.System.Guid, ByVal confirmed As String, ByVal ear As String, ByVal Degree_of_Loss As String, ByVal Disposition_Type As String, ByVal date_confirmed As Date, ByVal date_confirmed_str As String, ByVal audiologist As String) As HearingLossResultRow
            Dim rowHearingLossResultRow As HearingLossResultRow = CType(Me.NewRow,HearingLossResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, confirmed, ear, Degree_of_Loss, Disposition_Type, date_confirmed, date_confirmed_str, audiologist}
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

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnconfirmed = MyBase.Columns("confirmed")

            Me.columnear = MyBase.Columns("ear")

            Me.columnDegree_of_Loss = MyBase.Columns("Degree_of_Loss")

            Me.columnDisposition_Type = MyBase.Columns("Disposition_Type")

            Me.columndate_confirmed = MyBase.Columns("date_confirmed")

            Me.columndate_confirmed_str = MyBase.Columns("date_confirmed_str")

            Me.columnaudiologist = MyBase.Columns("audiologist")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnconfirmed = New Global.System.Data.DataColumn("confirmed", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnconfirmed)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnDegree_of_Loss = New Global.System.Data.DataColumn("Degree_of_Loss", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnDegree_of_Loss)

            Me.columnDisposition_Type = New Global.System.Data.DataColumn("Disposition_Type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnDisposition_Type)

            Me.columndate_confirmed = New Global.System.Data.DataColumn("date_confirmed", GetType(Date), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndate_confirmed)

            Me.columndate_confirmed_str = New Global.System.Data.DataColumn("date_confirmed_str", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndate_confirmed_str)

            Me.columnaudiologist = New Global.System.Data.DataColumn("audiologist", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnaudiologist)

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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "HearingLossResultDataTable"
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
    Partial Public Class AmplificationResultDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnear As Global.System.Data.DataColumn

        Private columnear_desc As Global.System.Data.DataColumn

        Private columntype As Global.System.Data.DataColumn

        Private columnstyle As Global.System.Data.DataColumn

        Private columndate_fitted As Global.System.Data.DataColumn

        Private columnfitter_name As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AmplificationResult"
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
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property earColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ear_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnear_desc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property styleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstyle
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_fittedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_fitted
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property fitter_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfitter_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AmplificationResultRow
            Get
                Return CType(Me.Rows(index),AmplificationResultRow)
            End Get
        End Property

        Public Event AmplificationResultRowChanging As AmplificationResultRowChangeEventHandler

        Public Event AmplificationResultRowChanged As AmplificationResultRowChangeEventHandler

        Public Event AmplificationResultRowDeleting As AmplificationResultRowChangeEventHandler

        Public Event AmplificationResultRowDeleted As AmplificationResultRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAmplificationResultRow(ByVal row As AmplificationResultRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAmplificationResultRow(ByVal baby_id As Global.System.Guid, ByVal ear As String, ByVal ear_desc As String, ByVal type As String, ByVal style As String, ByVal date_fitted As String, ByVal fitter_name As String) As AmplificationResultRow
            Dim rowAmplificationResultRow As AmplificationResultRow = CType(Me.NewRow,AmplificationResultRow)
            Dim columnValuesArray() As Object = New Object() {baby_id, ear, ear_desc, type, style, date_fitted, fitter_name}
            rowAmplificationResultRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAmplificationResultRow)
            Return rowAmplificationResultRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AmplificationResultDataTable = CType(MyBase.Clone,AmplificationResultDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AmplificationResultDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnear = MyBase.Columns("ear")

            Me.columnear_desc = MyBase.Columns("ear_desc")

            Me.columntype = MyBase.Columns("type")

            Me.columnstyle = MyBase.Columns("style")

            Me.columndate_fitted = MyBase.Columns("date_fitted")

            Me.columnfitter_name = MyBase.Columns("fitter_name")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnear = New Global.System.Data.DataColumn("ear", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear)

            Me.columnear_desc = New Global.System.Data.DataColumn("ear_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnear_desc)

            Me.columntype = New Global.System.Data.DataColumn("type", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columntype)

            Me.columnstyle = New Global.System.Data.DataColumn("style", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstyle)

            Me.columndate_fitted = New Global.System.Data.DataColumn("date_fitted", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columndate_fitted)

            Me.columnfitter_name = New Global.System.Data.DataColumn("fitter_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnfitter_name)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAmplificationResultRow() As AmplificationResultRow
            Return CType(Me.NewRow,AmplificationResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AmplificationResultRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AmplificationResultRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AmplificationResultRowChangedEvent) Is Nothing) Then
                RaiseEvent AmplificationResultRowChanged(Me, New AmplificationResultRowChangeEvent(CType(e.Row,AmplificationResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AmplificationResultRowChangingEvent) Is Nothing) Then
                RaiseEvent AmplificationResultRowChanging(Me, New AmplificationResultRowChangeEvent(CType(e.Row,AmplificationResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AmplificationResultRowDeletedEvent) Is Nothing) Then
                RaiseEvent AmplificationResultRowDeleted(Me, New AmplificationResultRowChangeEvent(CType(e.Row,AmplificationResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AmplificationResultRowDeletingEvent) Is Nothing) Then
                RaiseEvent AmplificationResultRowDeleting(Me, New AmplificationResultRowChangeEvent(CType(e.Row,AmplificationResultRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAmplificationResultRow(ByVal row As AmplificationResultRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "AmplificationResultDataTable"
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
    Partial Public Class ClassificationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columnBabyInfo_Id As Global.System.Data.DataColumn

        Private columnbaby_id As Global.System.Data.DataColumn

        Private columnlabel As Global.System.Data.DataColumn

        Private columnstage_code As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Classifications"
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
        Public ReadOnly Property BabyInfo_IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBabyInfo_Id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property labelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlabel
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property stage_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstage_code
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ClassificationsRow
            Get
                Return CType(Me.Rows(index),ClassificationsRow)
            End Get
        End Property

        Public Event ClassificationsRowChanging As ClassificationsRowChangeEventHandler

        Public Event ClassificationsRowChanged As ClassificationsRowChangeEventHandler

        Public Event ClassificationsRowDeleting As ClassificationsRowChangeEventHandler

        Public Event ClassificationsRowDeleted As ClassificationsRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddClassificationsRow(ByVal row As ClassificationsRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddClassificationsRow(ByVal BabyInfo_Id As Integer, ByVal baby_id As Global.System.Guid, ByVal label As String, ByVal stage_code As Global.System.Guid) As ClassificationsRow
            Dim rowClassificationsRow As ClassificationsRow = CType(Me.NewRow,ClassificationsRow)
            Dim columnValuesArray() As Object = New Object() {BabyInfo_Id, baby_id, label, stage_code}
            rowClassificationsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowClassificationsRow)
            Return rowClassificationsRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ClassificationsDataTable = CType(MyBase.Clone,ClassificationsDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ClassificationsDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnBabyInfo_Id = MyBase.Columns("BabyInfo_Id")

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnlabel = MyBase.Columns("label")

            Me.columnstage_code = MyBase.Columns("stage_code")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columnBabyInfo_Id = New Global.System.Data.DataColumn("BabyInfo_Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnBabyInfo_Id)

            Me.columnbaby_id = New Global.System.Data.DataColumn("baby_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnbaby_id)

            Me.columnlabel = New Global.System.Data.DataColumn("label", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnlabel)

            Me.columnstage_code = New Global.System.Data.DataColumn("stage_code", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnstage_code)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewClassificationsRow() As ClassificationsRow
            Return CType(Me.NewRow,ClassificationsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ClassificationsRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ClassificationsRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.ClassificationsRowChangedEvent) Is Nothing) Then
                RaiseEvent ClassificationsRowChanged(Me, New ClassificationsRowChangeEvent(CType(e.Row,ClassificationsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.ClassificationsRowChangingEvent) Is Nothing) Then
                RaiseEvent ClassificationsRowChanging(Me, New ClassificationsRowChangeEvent(CType(e.Row,ClassificationsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.ClassificationsRowDeletedEvent) Is Nothing) Then
                RaiseEvent ClassificationsRowDeleted(Me, New ClassificationsRowChangeEvent(CType(e.Row,ClassificationsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.ClassificationsRowDeletingEvent) Is Nothing) Then
                RaiseEvent ClassificationsRowDeleting(Me, New ClassificationsRowChangeEvent(CType(e.Row,ClassificationsRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveClassificationsRow(ByVal row As ClassificationsRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "ClassificationsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    Partial Public Class RecommendedActionDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "RecommendedAction"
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
        Public ReadOnly Property is_PersonColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnis_Person
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resp_person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresp_person_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resp_person_FNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresp_person_FName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resp_person_LNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresp_person_LName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resp_person_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresp_person_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property med_person_FNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmed_person_FName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property med_person_LNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmed_person_LName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property med_person_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmed_person_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recom_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecom_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property med_person_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmed_person_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_id
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property confirm_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconfirm_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recom_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecom_date
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property action_type_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaction_type_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property shortNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshortNotes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property target_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntarget_dy
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property target_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntarget_mo
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property target_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntarget_yr
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_status_changedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_status_changed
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
        Public ReadOnly Property target_date_strColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntarget_date_str
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property status_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus_code
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnstatus
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property action_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnaction_type
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property baby_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_name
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As RecommendedActionRow
            Get
                Return CType(Me.Rows(index),RecommendedActionRow)
            End Get
        End Property

        Public Event RecommendedActionRowChanging As RecommendedActionRowChangeEventHandler
    End Class

    Partial Public Class criteriaDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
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
            Return New criteriaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columncriteriaName = MyBase.Columns("criteriaName")

            Me.columncriteriaValue = MyBase.Columns("criteriaValue")

            Me.columnparentName = MyBase.Columns("parentName")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columncriteriaName = New Global.System.Data.DataColumn("criteriaName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columncriteriaName)

            Me.columncriteriaValue = New Global.System.Data.DataColumn("criteriaValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columncriteriaValue)

            Me.columnparentName = New Global.System.Data.DataColumn("parentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnparentName)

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
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "criteriaDataTable"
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
    Partial Public Class advCriteriaDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        Private columncriteriaDesc As Global.System.Data.DataColumn

        Private columnparentName As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "advCriteria"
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
        Public ReadOnly Property criteriaDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriteriaDesc
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property parentNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparentName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As advCriteriaRow
            Get
                Return CType(Me.Rows(index),advCriteriaRow)
            End Get
        End Property

        Public Event advCriteriaRowChanging As advCriteriaRowChangeEventHandler

        Public Event advCriteriaRowChanged As advCriteriaRowChangeEventHandler

        Public Event advCriteriaRowDeleting As advCriteriaRowChangeEventHandler

        Public Event advCriteriaRowDeleted As advCriteriaRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddadvCriteriaRow(ByVal row As advCriteriaRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddadvCriteriaRow(ByVal criteriaDesc As String, ByVal parentName As String) As advCriteriaRow
            Dim rowadvCriteriaRow As advCriteriaRow = CType(Me.NewRow,advCriteriaRow)
            Dim columnValuesArray() As Object = New Object() {criteriaDesc, parentName}
            rowadvCriteriaRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowadvCriteriaRow)
            Return rowadvCriteriaRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As advCriteriaDataTable = CType(MyBase.Clone,advCriteriaDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New advCriteriaDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columncriteriaDesc = MyBase.Columns("criteriaDesc")

            Me.columnparentName = MyBase.Columns("parentName")

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()

            Me.columncriteriaDesc = New Global.System.Data.DataColumn("criteriaDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columncriteriaDesc)

            Me.columnparentName = New Global.System.Data.DataColumn("parentName", GetType(String), Nothing, Global.System.Data.MappingType.Element)

            MyBase.Columns.Add(Me.columnparentName)

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewadvCriteriaRow() As advCriteriaRow
            Return CType(Me.NewRow,advCriteriaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New advCriteriaRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(advCriteriaRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.advCriteriaRowChangedEvent) Is Nothing) Then
                RaiseEvent advCriteriaRowChanged(Me, New advCriteriaRowChangeEvent(CType(e.Row,advCriteriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.advCriteriaRowChangingEvent) Is Nothing) Then
                RaiseEvent advCriteriaRowChanging(Me, New advCriteriaRowChangeEvent(CType(e.Row,advCriteriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.advCriteriaRowDeletedEvent) Is Nothing) Then
                RaiseEvent advCriteriaRowDeleted(Me, New advCriteriaRowChangeEvent(CType(e.Row,advCriteriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.advCriteriaRowDeletingEvent) Is Nothing) Then
                RaiseEvent advCriteriaRowDeleting(Me, New advCriteriaRowChangeEvent(CType(e.Row,advCriteriaRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveadvCriteriaRow(ByVal row As advCriteriaRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsIndividualDx = New DsIndividualDx()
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
            attribute2.FixedValue = "advCriteriaDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class

    Partial Public Class NotesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Notes"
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
        Public ReadOnly Property property_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnproperty_name
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property valueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvalue
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_createdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_created
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As NotesRow
            Get
                Return CType(Me.Rows(index),NotesRow)
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNotesRow(ByVal row As NotesRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNotesRow(ByVal id As Global.System.Guid, ByVal baby_id As Global.System.Guid, ByVal property_name As String, ByVal value As String, ByVal date_created As String, ByVal change_datetime As String) As NotesRow
            Dim rowNotesRow As NotesRow = CType(Me.NewRow,NotesRow)
            Dim columnValuesArray() As Object = New Object() {id, baby_id, property_name, value, date_created, change_datetime}
            rowNotesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNotesRow)
            Return rowNotesRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NotesDataTable = CType(MyBase.Clone,NotesDataTable)
            cln.InitVars
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NotesDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()

            Me.columnid = MyBase.Columns("id")

            Me.columnbaby_id = MyBase.Columns("baby_id")

            Me.columnproperty_name = MyBase.Columns("property_name")

            Me.columnvalue = MyBase.Columns("value")

            Me.columndate_created = MyBase.Columns("date_created")

            Me.columnchange_datetime = MyBase.Columns("change_datetime")

        End Sub
    End Class

End Class
