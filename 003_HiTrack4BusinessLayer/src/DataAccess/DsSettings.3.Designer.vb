Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class DsSettings
    Inherits BaseDataSet
    
    Partial Public Class NiceParametersDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event NiceParametersRowDeleting As NiceParametersRowChangeEventHandler
        
        Public Event NiceParametersRowDeleted As NiceParametersRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddNiceParametersRow(ByVal row As NiceParametersRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddNiceParametersRow( _
                    ByVal code_id As String,  _
                    ByVal nice_task_area As String,  _
                    ByVal nice_param_name As String,  _
                    ByVal description As String,  _
                    ByVal site_settable As String,  _
                    ByVal group_settable As String,  _
                    ByVal user_settable As String,  _
                    ByVal facility_settable As String,  _
                    ByVal system_wide_default As String,  _
                    ByVal data_domain As String,  _
                    ByVal obj_id As System.Guid,  _
                    ByVal obj_type As String,  _
                    ByVal value As String,  _
                    ByVal NiceValue As String,  _
                    ByVal id As System.Guid,  _
                    ByVal UIentry_type As String,  _
                    ByVal IsDefault As String) As NiceParametersRow
            Dim rowNiceParametersRow As NiceParametersRow = CType(Me.NewRow,NiceParametersRow)
            Dim columnValuesArray() As Object = New Object() {code_id, nice_task_area, nice_param_name, description, site_settable, group_settable, user_settable, facility_settable, system_wide_default, data_domain, obj_id, obj_type, value, NiceValue, id, UIentry_type, IsDefault}
            rowNiceParametersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowNiceParametersRow)
            Return rowNiceParametersRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBycode_id(ByVal code_id As String) As NiceParametersRow
            Return CType(Me.Rows.Find(New Object() {code_id}),NiceParametersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As NiceParametersDataTable = CType(MyBase.Clone,NiceParametersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New NiceParametersDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_id = MyBase.Columns("code_id")
            Me.columnnice_task_area = MyBase.Columns("nice_task_area")
            Me.columnnice_param_name = MyBase.Columns("nice_param_name")
            Me.columndescription = MyBase.Columns("description")
            Me.columnsite_settable = MyBase.Columns("site_settable")
            Me.columngroup_settable = MyBase.Columns("group_settable")
            Me.columnuser_settable = MyBase.Columns("user_settable")
            Me.columnfacility_settable = MyBase.Columns("facility_settable")
            Me.columnsystem_wide_default = MyBase.Columns("system_wide_default")
            Me.columndata_domain = MyBase.Columns("data_domain")
            Me.columnobj_id = MyBase.Columns("obj_id")
            Me.columnobj_type = MyBase.Columns("obj_type")
            Me.columnvalue = MyBase.Columns("value")
            Me.columnNiceValue = MyBase.Columns("NiceValue")
            Me.columnid = MyBase.Columns("id")
            Me.columnUIentry_type = MyBase.Columns("UIentry_type")
            Me.columnIsDefault = MyBase.Columns("IsDefault")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_id = New Global.System.Data.DataColumn("code_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_id)
            Me.columnnice_task_area = New Global.System.Data.DataColumn("nice_task_area", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnice_task_area)
            Me.columnnice_param_name = New Global.System.Data.DataColumn("nice_param_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnice_param_name)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.columnsite_settable = New Global.System.Data.DataColumn("site_settable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsite_settable)
            Me.columngroup_settable = New Global.System.Data.DataColumn("group_settable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngroup_settable)
            Me.columnuser_settable = New Global.System.Data.DataColumn("user_settable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnuser_settable)
            Me.columnfacility_settable = New Global.System.Data.DataColumn("facility_settable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfacility_settable)
            Me.columnsystem_wide_default = New Global.System.Data.DataColumn("system_wide_default", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsystem_wide_default)
            Me.columndata_domain = New Global.System.Data.DataColumn("data_domain", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata_domain)
            Me.columnobj_id = New Global.System.Data.DataColumn("obj_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobj_id)
            Me.columnobj_type = New Global.System.Data.DataColumn("obj_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnobj_type)
            Me.columnvalue = New Global.System.Data.DataColumn("value", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvalue)
            Me.columnNiceValue = New Global.System.Data.DataColumn("NiceValue", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNiceValue)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnUIentry_type = New Global.System.Data.DataColumn("UIentry_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUIentry_type)
            Me.columnIsDefault = New Global.System.Data.DataColumn("IsDefault", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsDefault)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("NicePmPK", New Global.System.Data.DataColumn() {Me.columncode_id}, true))
            Me.columncode_id.AllowDBNull = false
            Me.columncode_id.Unique = true
            Me.columnnice_task_area.ReadOnly = true
            Me.columnnice_param_name.ReadOnly = true
            Me.columnsite_settable.AllowDBNull = false
            Me.columngroup_settable.AllowDBNull = false
            Me.columnuser_settable.AllowDBNull = false
            Me.columnfacility_settable.AllowDBNull = false
            Me.columnUIentry_type.AllowDBNull = false
            Me.columnIsDefault.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewNiceParametersRow() As NiceParametersRow
            Return CType(Me.NewRow,NiceParametersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NiceParametersRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NiceParametersRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent NiceParametersRowChanged(Me, New NiceParametersRowChangeEvent(CType(e.Row,NiceParametersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent NiceParametersRowChanging(Me, New NiceParametersRowChangeEvent(CType(e.Row,NiceParametersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent NiceParametersRowDeleted(Me, New NiceParametersRowChangeEvent(CType(e.Row,NiceParametersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent NiceParametersRowDeleting(Me, New NiceParametersRowChangeEvent(CType(e.Row,NiceParametersRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveNiceParametersRow(ByVal row As NiceParametersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsSettings = New DsSettings()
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
            attribute2.FixedValue = "NiceParametersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class HTUserDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnusername As Global.System.Data.DataColumn
        
        Private columnpassword As Global.System.Data.DataColumn
        
        Private columnpassword_expiration_date As Global.System.Data.DataColumn
        
        Private columndays_to_expire As Global.System.Data.DataColumn
        
        Private columnactive As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnknown_to_site_id As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "HTUser"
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
        Public ReadOnly Property usernameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnusername
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property passwordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property password_expiration_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpassword_expiration_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property days_to_expireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndays_to_expire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property activeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnactive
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
        Public ReadOnly Property known_to_site_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnknown_to_site_id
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As HTUserRow
            Get
                Return CType(Me.Rows(index),HTUserRow)
            End Get
        End Property
        
        Public Event HTUserRowChanging As HTUserRowChangeEventHandler
        
        Public Event HTUserRowChanged As HTUserRowChangeEventHandler
        
        Public Event HTUserRowDeleting As HTUserRowChangeEventHandler
        
        Public Event HTUserRowDeleted As HTUserRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddHTUserRow(ByVal row As HTUserRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddHTUserRow( _
                    ByVal id As System.Guid,  _
                    ByVal username As String,  _
                    ByVal password As String,  _
                    ByVal password_expiration_date As Date,  _
                    ByVal days_to_expire As Short,  _
                    ByVal active As String,  _
                    ByVal change_datetime As Date,  _
                    ByVal change_user_id As String,  _
                    ByVal known_to_site_id As System.Guid) As HTUserRow
            Dim rowHTUserRow As HTUserRow = CType(Me.NewRow,HTUserRow)
            Dim columnValuesArray() As Object = New Object() {id, username, password, password_expiration_date, days_to_expire, active, change_datetime, change_user_id, known_to_site_id}
            rowHTUserRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowHTUserRow)
            Return rowHTUserRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByid(ByVal id As System.Guid) As HTUserRow
            Return CType(Me.Rows.Find(New Object() {id}),HTUserRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As HTUserDataTable = CType(MyBase.Clone,HTUserDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New HTUserDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnusername = MyBase.Columns("username")
            Me.columnpassword = MyBase.Columns("password")
            Me.columnpassword_expiration_date = MyBase.Columns("password_expiration_date")
            Me.columndays_to_expire = MyBase.Columns("days_to_expire")
            Me.columnactive = MyBase.Columns("active")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnknown_to_site_id = MyBase.Columns("known_to_site_id")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnusername = New Global.System.Data.DataColumn("username", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnusername)
            Me.columnpassword = New Global.System.Data.DataColumn("password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpassword)
            Me.columnpassword_expiration_date = New Global.System.Data.DataColumn("password_expiration_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpassword_expiration_date)
            Me.columndays_to_expire = New Global.System.Data.DataColumn("days_to_expire", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndays_to_expire)
            Me.columnactive = New Global.System.Data.DataColumn("active", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnactive)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnknown_to_site_id = New Global.System.Data.DataColumn("known_to_site_id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnknown_to_site_id)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1Users", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnactive.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewHTUserRow() As HTUserRow
            Return CType(Me.NewRow,HTUserRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New HTUserRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(HTUserRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent HTUserRowChanged(Me, New HTUserRowChangeEvent(CType(e.Row,HTUserRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent HTUserRowChanging(Me, New HTUserRowChangeEvent(CType(e.Row,HTUserRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent HTUserRowDeleted(Me, New HTUserRowChangeEvent(CType(e.Row,HTUserRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent HTUserRowDeleting(Me, New HTUserRowChangeEvent(CType(e.Row,HTUserRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveHTUserRow(ByVal row As HTUserRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DsSettings = New DsSettings()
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
            attribute2.FixedValue = "HTUserDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
End Class
End Namespace
