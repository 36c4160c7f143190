#Region "Option Statements"

Option Strict Off
Option Explicit On

#End Region

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsHT4Merge = New dsHT4Merge()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function

    <System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Partial Public Class AddressDataTable
        Inherits System.Data.TypedTableBase(Of AddressRow)

        Private columnid As System.Data.DataColumn

        Private columnparty_id As System.Data.DataColumn

        Private columnstatus_code As System.Data.DataColumn

        Private columnpurpose As System.Data.DataColumn

        Private columnsource As System.Data.DataColumn

        Private columnconfidence_level As System.Data.DataColumn

        Private columnstart_date_dy As System.Data.DataColumn

        Private columnstart_date_mo As System.Data.DataColumn

        Private columnstart_date_yr As System.Data.DataColumn

        Private columnend_date_dy As System.Data.DataColumn

        Private columnend_date_mo As System.Data.DataColumn

        Private columnend_date_yr As System.Data.DataColumn

        Private columnaddress_type As System.Data.DataColumn

        Private columnaddress_use As System.Data.DataColumn

        Private columnline_1 As System.Data.DataColumn

        Private columnline_2 As System.Data.DataColumn

        Private columnline_3 As System.Data.DataColumn

        Private columncity_state_zip_equiv As System.Data.DataColumn

        Private columncity As System.Data.DataColumn

        Private columncounty As System.Data.DataColumn

        Private columnstate As System.Data.DataColumn

        Private columnzip As System.Data.DataColumn

        Private columncountry As System.Data.DataColumn

        Private columnPO_Box As System.Data.DataColumn

        Private columnzip4 As System.Data.DataColumn

        Private columncarrier_route_code As System.Data.DataColumn

        Private columnpostal_country_code As System.Data.DataColumn

        Private columnpostal_state_code As System.Data.DataColumn

        Private columndelivery_point As System.Data.DataColumn

        Private columnlongitude As System.Data.DataColumn

        Private columnlatitude As System.Data.DataColumn

        Private columnCASS_certified As System.Data.DataColumn

        Private columnCASS_certified_on As System.Data.DataColumn

        Private columnchange_datetime As System.Data.DataColumn

        Private columnchange_user_id As System.Data.DataColumn

        Private columnmerge_status As System.Data.DataColumn

        Private columnht35_pkey As System.Data.DataColumn

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "Address"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New()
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

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property idColumn() As System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property party_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnparty_id
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property status_codeColumn() As System.Data.DataColumn
            Get
                Return Me.columnstatus_code
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property purposeColumn() As System.Data.DataColumn
            Get
                Return Me.columnpurpose
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property sourceColumn() As System.Data.DataColumn
            Get
                Return Me.columnsource
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property confidence_levelColumn() As System.Data.DataColumn
            Get
                Return Me.columnconfidence_level
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property start_date_dyColumn() As System.Data.DataColumn
            Get
                Return Me.columnstart_date_dy
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property start_date_moColumn() As System.Data.DataColumn
            Get
                Return Me.columnstart_date_mo
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property start_date_yrColumn() As System.Data.DataColumn
            Get
                Return Me.columnstart_date_yr
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property end_date_dyColumn() As System.Data.DataColumn
            Get
                Return Me.columnend_date_dy
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property end_date_moColumn() As System.Data.DataColumn
            Get
                Return Me.columnend_date_mo
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property end_date_yrColumn() As System.Data.DataColumn
            Get
                Return Me.columnend_date_yr
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property address_typeColumn() As System.Data.DataColumn
            Get
                Return Me.columnaddress_type
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property address_useColumn() As System.Data.DataColumn
            Get
                Return Me.columnaddress_use
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property line_1Column() As System.Data.DataColumn
            Get
                Return Me.columnline_1
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property line_2Column() As System.Data.DataColumn
            Get
                Return Me.columnline_2
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property line_3Column() As System.Data.DataColumn
            Get
                Return Me.columnline_3
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property city_state_zip_equivColumn() As System.Data.DataColumn
            Get
                Return Me.columncity_state_zip_equiv
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property cityColumn() As System.Data.DataColumn
            Get
                Return Me.columncity
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property countyColumn() As System.Data.DataColumn
            Get
                Return Me.columncounty
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property stateColumn() As System.Data.DataColumn
            Get
                Return Me.columnstate
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property zipColumn() As System.Data.DataColumn
            Get
                Return Me.columnzip
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property countryColumn() As System.Data.DataColumn
            Get
                Return Me.columncountry
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property PO_BoxColumn() As System.Data.DataColumn
            Get
                Return Me.columnPO_Box
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property zip4Column() As System.Data.DataColumn
            Get
                Return Me.columnzip4
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property carrier_route_codeColumn() As System.Data.DataColumn
            Get
                Return Me.columncarrier_route_code
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property postal_country_codeColumn() As System.Data.DataColumn
            Get
                Return Me.columnpostal_country_code
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property postal_state_codeColumn() As System.Data.DataColumn
            Get
                Return Me.columnpostal_state_code
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property delivery_pointColumn() As System.Data.DataColumn
            Get
                Return Me.columndelivery_point
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property longitudeColumn() As System.Data.DataColumn
            Get
                Return Me.columnlongitude
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property latitudeColumn() As System.Data.DataColumn
            Get
                Return Me.columnlatitude
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property CASS_certifiedColumn() As System.Data.DataColumn
            Get
                Return Me.columnCASS_certified
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property CASS_certified_onColumn() As System.Data.DataColumn
            Get
                Return Me.columnCASS_certified_on
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property change_datetimeColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property change_user_idColumn() As System.Data.DataColumn
            Get
                Return Me.columnchange_user_id
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property merge_statusColumn() As System.Data.DataColumn
            Get
                Return Me.columnmerge_status
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public ReadOnly Property ht35_pkeyColumn() As System.Data.DataColumn
            Get
                Return Me.columnht35_pkey
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AddressRow
            Get
                Return CType(Me.Rows(index), AddressRow)
            End Get
        End Property

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event AddressRowChanging As AddressRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event AddressRowChanged As AddressRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event AddressRowDeleting As AddressRowChangeEventHandler

        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Event AddressRowDeleted As AddressRowChangeEventHandler

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Sub AddAddressRow(ByVal row As AddressRow)
            Me.Rows.Add(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overloads Function AddAddressRow( _
                    ByVal id As System.Guid, _
                    ByVal party_id As System.Guid, _
                    ByVal status_code As String, _
                    ByVal purpose As String, _
                    ByVal source As String, _
                    ByVal confidence_level As Double, _
                    ByVal start_date_dy As Byte, _
                    ByVal start_date_mo As Byte, _
                    ByVal start_date_yr As Short, _
                    ByVal end_date_dy As Byte, _
                    ByVal end_date_mo As Byte, _
                    ByVal end_date_yr As Short, _
                    ByVal address_type As String, _
                    ByVal address_use As String, _
                    ByVal line_1 As String, _
                    ByVal line_2 As String, _
                    ByVal line_3 As String, _
                    ByVal city_state_zip_equiv As String, _
                    ByVal city As String, _
                    ByVal county As String, _
                    ByVal state As String, _
                    ByVal zip As String, _
                    ByVal country As String, _
                    ByVal PO_Box As String, _
                    ByVal zip4 As String, _
                    ByVal carrier_route_code As String, _
                    ByVal postal_country_code As String, _
                    ByVal postal_state_code As String, _
                    ByVal delivery_point As String, _
                    ByVal longitude As Double, _
                    ByVal latitude As Double, _
                    ByVal CASS_certified As String, _
                    ByVal CASS_certified_on As Date, _
                    ByVal change_datetime As Date, _
                    ByVal change_user_id As String, _
                    ByVal merge_status As Byte, _
                    ByVal ht35_pkey As Integer) As AddressRow
            Dim rowAddressRow As AddressRow = CType(Me.NewRow, AddressRow)
            Dim columnValuesArray() As Object = New Object() {id, party_id, status_code, purpose, source, confidence_level, start_date_dy, start_date_mo, start_date_yr, end_date_dy, end_date_mo, end_date_yr, address_type, address_use, line_1, line_2, line_3, city_state_zip_equiv, city, county, state, zip, country, PO_Box, zip4, carrier_route_code, postal_country_code, postal_state_code, delivery_point, longitude, latitude, CASS_certified, CASS_certified_on, change_datetime, change_user_id, merge_status, ht35_pkey}
            rowAddressRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAddressRow)
            Return rowAddressRow
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Function FindByid(ByVal id As System.Guid) As AddressRow
            Return CType(Me.Rows.Find(New Object() {id}), AddressRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As AddressDataTable = CType(MyBase.Clone, AddressDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New AddressDataTable()
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnparty_id = MyBase.Columns("party_id")
            Me.columnstatus_code = MyBase.Columns("status_code")
            Me.columnpurpose = MyBase.Columns("purpose")
            Me.columnsource = MyBase.Columns("source")
            Me.columnconfidence_level = MyBase.Columns("confidence_level")
            Me.columnstart_date_dy = MyBase.Columns("start_date_dy")
            Me.columnstart_date_mo = MyBase.Columns("start_date_mo")
            Me.columnstart_date_yr = MyBase.Columns("start_date_yr")
            Me.columnend_date_dy = MyBase.Columns("end_date_dy")
            Me.columnend_date_mo = MyBase.Columns("end_date_mo")
            Me.columnend_date_yr = MyBase.Columns("end_date_yr")
            Me.columnaddress_type = MyBase.Columns("address_type")
            Me.columnaddress_use = MyBase.Columns("address_use")
            Me.columnline_1 = MyBase.Columns("line_1")
            Me.columnline_2 = MyBase.Columns("line_2")
            Me.columnline_3 = MyBase.Columns("line_3")
            Me.columncity_state_zip_equiv = MyBase.Columns("city_state_zip_equiv")
            Me.columncity = MyBase.Columns("city")
            Me.columncounty = MyBase.Columns("county")
            Me.columnstate = MyBase.Columns("state")
            Me.columnzip = MyBase.Columns("zip")
            Me.columncountry = MyBase.Columns("country")
            Me.columnPO_Box = MyBase.Columns("PO_Box")
            Me.columnzip4 = MyBase.Columns("zip4")
            Me.columncarrier_route_code = MyBase.Columns("carrier_route_code")
            Me.columnpostal_country_code = MyBase.Columns("postal_country_code")
            Me.columnpostal_state_code = MyBase.Columns("postal_state_code")
            Me.columndelivery_point = MyBase.Columns("delivery_point")
            Me.columnlongitude = MyBase.Columns("longitude")
            Me.columnlatitude = MyBase.Columns("latitude")
            Me.columnCASS_certified = MyBase.Columns("CASS_certified")
            Me.columnCASS_certified_on = MyBase.Columns("CASS_certified_on")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnmerge_status = MyBase.Columns("merge_status")
            Me.columnht35_pkey = MyBase.Columns("ht35_pkey")
        End Sub

    End Class

End Class
End Namespace
