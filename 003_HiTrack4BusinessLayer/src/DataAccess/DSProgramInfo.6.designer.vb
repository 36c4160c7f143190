Option Strict Off
Option Explicit On

Namespace DataAccess
    
    Partial Public Class DSProgramInfo
        Inherits BaseDataSet
        
        Partial Public Class ScreenerDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property visibilityColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnvisibility
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property list_orderColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnlist_order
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
            Public Default ReadOnly Property Item(ByVal index As Integer) As ScreenerRow
                Get
                    Return CType(Me.Rows(index),ScreenerRow)
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddScreenerRow(ByVal row As ScreenerRow)
                Me.Rows.Add(row)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddScreenerRow(ByVal id As System.Guid, ByVal last_name As String, ByVal first_name As String, ByVal alt_id As String, ByVal visibility As Short, ByVal list_order As Short) As ScreenerRow
                Dim rowScreenerRow As ScreenerRow = CType(Me.NewRow,ScreenerRow)
                Dim columnValuesArray() As Object = New Object() {id, last_name, first_name, alt_id, visibility, list_order}
                rowScreenerRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowScreenerRow)
                Return rowScreenerRow
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function FindByid(ByVal id As System.Guid) As ScreenerRow
                Return CType(Me.Rows.Find(New Object() {id}),ScreenerRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As ScreenerDataTable = CType(MyBase.Clone,ScreenerDataTable)
                cln.InitVars
                Return cln
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New ScreenerDataTable
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub InitVars()
                Me.columnid = MyBase.Columns("id")
                Me.columnlast_name = MyBase.Columns("last_name")
                Me.columnfirst_name = MyBase.Columns("first_name")
                Me.columnalt_id = MyBase.Columns("alt_id")
                Me.columnvisibility = MyBase.Columns("visibility")
                Me.columnlist_order = MyBase.Columns("list_order")
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnid)
                Me.columnlast_name = New Global.System.Data.DataColumn("last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnlast_name)
                Me.columnfirst_name = New Global.System.Data.DataColumn("first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnfirst_name)
                Me.columnalt_id = New Global.System.Data.DataColumn("alt_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnalt_id)
                Me.columnvisibility = New Global.System.Data.DataColumn("visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnvisibility)
                Me.columnlist_order = New Global.System.Data.DataColumn("list_order", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnlist_order)
                Me.Constraints.Add(New Global.System.Data.UniqueConstraint("HTProgramInfoDataSetKey8", New Global.System.Data.DataColumn() {Me.columnid}, true))
                Me.columnid.AllowDBNull = false
                Me.columnid.Unique = true
                Me.columnvisibility.AllowDBNull = false
                Me.columnlist_order.AllowDBNull = false
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewScreenerRow() As ScreenerRow
                Return CType(Me.NewRow,ScreenerRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New ScreenerRow(builder)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(ScreenerRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.ScreenerRowChangedEvent) Is Nothing) Then
                    RaiseEvent ScreenerRowChanged(Me, New ScreenerRowChangeEvent(CType(e.Row,ScreenerRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.ScreenerRowChangingEvent) Is Nothing) Then
                    RaiseEvent ScreenerRowChanging(Me, New ScreenerRowChangeEvent(CType(e.Row,ScreenerRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.ScreenerRowDeletedEvent) Is Nothing) Then
                    RaiseEvent ScreenerRowDeleted(Me, New ScreenerRowChangeEvent(CType(e.Row,ScreenerRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.ScreenerRowDeletingEvent) Is Nothing) Then
                    RaiseEvent ScreenerRowDeleting(Me, New ScreenerRowChangeEvent(CType(e.Row,ScreenerRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemoveScreenerRow(ByVal row As ScreenerRow)
                Me.Rows.Remove(row)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
                Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
                Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
                Dim ds As DSProgramInfo = New DSProgramInfo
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
                attribute2.FixedValue = "ScreenerDataTable"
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
        Partial Public Class PhysicianDataTable
            Inherits Global.System.Data.DataTable
            Implements Global.System.Collections.IEnumerable
            
            Private columnid As Global.System.Data.DataColumn
            
            Private columnlast_name As Global.System.Data.DataColumn
            
            Private columnfirst_name As Global.System.Data.DataColumn
            
            Private columnorganization As Global.System.Data.DataColumn
            
            Private columnparty_name As Global.System.Data.DataColumn
            
            Private columnalt_id As Global.System.Data.DataColumn
            
            Private columnvisibility As Global.System.Data.DataColumn
            
            Private columnmarked As Global.System.Data.DataColumn
            
            Private columnAddress_Line1 As Global.System.Data.DataColumn
            
            Private columnAddress_Line2 As Global.System.Data.DataColumn
            
            Private columncity As Global.System.Data.DataColumn
            
            Private columnstate As Global.System.Data.DataColumn
            
            Private columnzip As Global.System.Data.DataColumn
            
            Private columnphone_number1 As Global.System.Data.DataColumn
            
            Private columnemail_address As Global.System.Data.DataColumn
            
            Private columnphone_number2 As Global.System.Data.DataColumn
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
                Me.TableName = "Physician"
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
            Public ReadOnly Property last_nameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnlast_name
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property first_nameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnfirst_name
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property organizationColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnorganization
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property party_nameColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnparty_name
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property alt_idColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnalt_id
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property visibilityColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnvisibility
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property markedColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnmarked
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Address_Line1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddress_Line1
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property Address_Line2Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnAddress_Line2
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property cityColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columncity
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property stateColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnstate
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property zipColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnzip
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property phone_number1Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnphone_number1
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property email_addressColumn() As Global.System.Data.DataColumn
                Get
                    Return Me.columnemail_address
                End Get
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public ReadOnly Property phone_number2Column() As Global.System.Data.DataColumn
                Get
                    Return Me.columnphone_number2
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
            Public Default ReadOnly Property Item(ByVal index As Integer) As PhysicianRow
                Get
                    Return CType(Me.Rows(index),PhysicianRow)
                End Get
            End Property
            
            Public Event PhysicianRowChanging As PhysicianRowChangeEventHandler
            
            Public Event PhysicianRowChanged As PhysicianRowChangeEventHandler
            
            Public Event PhysicianRowDeleting As PhysicianRowChangeEventHandler
            
            Public Event PhysicianRowDeleted As PhysicianRowChangeEventHandler
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Sub AddPhysicianRow(ByVal row As PhysicianRow)
                Me.Rows.Add(row)
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overloads Function AddPhysicianRow(ByVal id As System.Guid, ByVal last_name As String, ByVal first_name As String, ByVal organization As String, ByVal party_name As String, ByVal alt_id As String, ByVal visibility As Short, ByVal marked As Short, ByVal Address_Line1 As String, ByVal Address_Line2 As String, ByVal city As String, ByVal state As String, ByVal zip As String, ByVal phone_number1 As String, ByVal email_address As String, ByVal phone_number2 As String) As PhysicianRow
                Dim rowPhysicianRow As PhysicianRow = CType(Me.NewRow,PhysicianRow)
                Dim columnValuesArray() As Object = New Object() {id, last_name, first_name, organization, party_name, alt_id, visibility, marked, Address_Line1, Address_Line2, city, state, zip, phone_number1, email_address, phone_number2}
                rowPhysicianRow.ItemArray = columnValuesArray
                Me.Rows.Add(rowPhysicianRow)
                Return rowPhysicianRow
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function FindByid(ByVal id As System.Guid) As PhysicianRow
                Return CType(Me.Rows.Find(New Object() {id}),PhysicianRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
                Return Me.Rows.GetEnumerator
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Overrides Function Clone() As Global.System.Data.DataTable
                Dim cln As PhysicianDataTable = CType(MyBase.Clone,PhysicianDataTable)
                cln.InitVars
                Return cln
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
                Return New PhysicianDataTable
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Friend Sub InitVars()
                Me.columnid = MyBase.Columns("id")
                Me.columnlast_name = MyBase.Columns("last_name")
                Me.columnfirst_name = MyBase.Columns("first_name")
                Me.columnorganization = MyBase.Columns("organization")
                Me.columnparty_name = MyBase.Columns("party_name")
                Me.columnalt_id = MyBase.Columns("alt_id")
                Me.columnvisibility = MyBase.Columns("visibility")
                Me.columnmarked = MyBase.Columns("marked")
                Me.columnAddress_Line1 = MyBase.Columns("Address_Line1")
                Me.columnAddress_Line2 = MyBase.Columns("Address_Line2")
                Me.columncity = MyBase.Columns("city")
                Me.columnstate = MyBase.Columns("state")
                Me.columnzip = MyBase.Columns("zip")
                Me.columnphone_number1 = MyBase.Columns("phone_number1")
                Me.columnemail_address = MyBase.Columns("email_address")
                Me.columnphone_number2 = MyBase.Columns("phone_number2")
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Private Sub InitClass()
                Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnid)
                Me.columnlast_name = New Global.System.Data.DataColumn("last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnlast_name)
                Me.columnfirst_name = New Global.System.Data.DataColumn("first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnfirst_name)
                Me.columnorganization = New Global.System.Data.DataColumn("organization", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnorganization)
                Me.columnparty_name = New Global.System.Data.DataColumn("party_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnparty_name)
                Me.columnalt_id = New Global.System.Data.DataColumn("alt_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnalt_id)
                Me.columnvisibility = New Global.System.Data.DataColumn("visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnvisibility)
                Me.columnmarked = New Global.System.Data.DataColumn("marked", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnmarked)
                Me.columnAddress_Line1 = New Global.System.Data.DataColumn("Address_Line1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAddress_Line1)
                Me.columnAddress_Line2 = New Global.System.Data.DataColumn("Address_Line2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAddress_Line2)
                Me.columncity = New Global.System.Data.DataColumn("city", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columncity)
                Me.columnstate = New Global.System.Data.DataColumn("state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnstate)
                Me.columnzip = New Global.System.Data.DataColumn("zip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnzip)
                Me.columnphone_number1 = New Global.System.Data.DataColumn("phone_number1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnphone_number1)
                Me.columnemail_address = New Global.System.Data.DataColumn("email_address", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnemail_address)
                Me.columnphone_number2 = New Global.System.Data.DataColumn("phone_number2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnphone_number2)
                Me.Constraints.Add(New Global.System.Data.UniqueConstraint("HTProgramInfoDataSetKey9", New Global.System.Data.DataColumn() {Me.columnid}, true))
                Me.columnid.AllowDBNull = false
                Me.columnid.Unique = true
                Me.columnvisibility.AllowDBNull = false
                Me.columnmarked.AllowDBNull = false
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Function NewPhysicianRow() As PhysicianRow
                Return CType(Me.NewRow,PhysicianRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
                Return New PhysicianRow(builder)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Function GetRowType() As Global.System.Type
                Return GetType(PhysicianRow)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanged(e)
                If (Not (Me.PhysicianRowChangedEvent) Is Nothing) Then
                    RaiseEvent PhysicianRowChanged(Me, New PhysicianRowChangeEvent(CType(e.Row,PhysicianRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowChanging(e)
                If (Not (Me.PhysicianRowChangingEvent) Is Nothing) Then
                    RaiseEvent PhysicianRowChanging(Me, New PhysicianRowChangeEvent(CType(e.Row,PhysicianRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleted(e)
                If (Not (Me.PhysicianRowDeletedEvent) Is Nothing) Then
                    RaiseEvent PhysicianRowDeleted(Me, New PhysicianRowChangeEvent(CType(e.Row,PhysicianRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
                MyBase.OnRowDeleting(e)
                If (Not (Me.PhysicianRowDeletingEvent) Is Nothing) Then
                    RaiseEvent PhysicianRowDeleting(Me, New PhysicianRowChangeEvent(CType(e.Row,PhysicianRow), e.Action))
                End If
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub RemovePhysicianRow(ByVal row As PhysicianRow)
                Me.Rows.Remove(row)
            End Sub
            
        End Class
        
    End Class
    
End Namespace
