Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class PersonDataTable
        Inherits Global.System.Data.TypedTableBase(Of PersonRow)
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnperson_type As Global.System.Data.DataColumn
        
        Private columndeceased_date_mo As Global.System.Data.DataColumn
        
        Private columndeceased_date_yr As Global.System.Data.DataColumn
        
        Private columnlast_name As Global.System.Data.DataColumn
        
        Private columnfirst_name As Global.System.Data.DataColumn
        
        Private columnmiddle_names As Global.System.Data.DataColumn
        
        Private columnnational_id As Global.System.Data.DataColumn
        
        Private columnbirthdate_dy As Global.System.Data.DataColumn
        
        Private columnbirthdate_mo As Global.System.Data.DataColumn
        
        Private columnbirthdate_yr As Global.System.Data.DataColumn
        
        Private columnsuffix As Global.System.Data.DataColumn
        
        Private columnhonorific As Global.System.Data.DataColumn
        
        Private columnpreferred_name As Global.System.Data.DataColumn
        
        Private columngender As Global.System.Data.DataColumn
        
        Private columnjob_title As Global.System.Data.DataColumn
        
        Private columnpreferred_language_code As Global.System.Data.DataColumn
        
        Private columnorganization As Global.System.Data.DataColumn
        
        Private columnsystem_use_type As Global.System.Data.DataColumn
        
        Private columnparty_name As Global.System.Data.DataColumn
        
        Private columnaggregate_site_id As Global.System.Data.DataColumn
        
        Private columnalt_id As Global.System.Data.DataColumn
        
        Private columnvisibility As Global.System.Data.DataColumn
        
        Private columnpreferred_locator As Global.System.Data.DataColumn
        
        Private columndeleted As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnmerge_status As Global.System.Data.DataColumn
        
        Private columnIDNumber As Global.System.Data.DataColumn
        
        Private columnfor_party_id As Global.System.Data.DataColumn
        
        Private columncontact_role_type As Global.System.Data.DataColumn
        
        Private columnrole_start As Global.System.Data.DataColumn
        
        Private columnrole_end As Global.System.Data.DataColumn
        
        Private columnht35_pkey As Global.System.Data.DataColumn
        
        Private columneducation_level As Global.System.Data.DataColumn
        
        Private columndeceased As Global.System.Data.DataColumn
        
        Private columndeceased_date_dy As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Person"
            ' BeginInit and EndInit bracket InitClass so that all 37 columns and the PersonPK
            ' constraint are built as one initialization step. InitClass has to stay between the
            ' two calls, and TableName is already "Person" by the time the columns are added.
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' A setting is copied only when it differs from the owning DataSet's value. When it
            ' matches, it is left unset, so this table keeps following whatever DataSet it later
            ' joins instead of being fixed to the current value.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names through ToString. For example, a table
            ' in "fr-FR" inside a DataSet in "en-US" gets fr-FR copied, while two identical names
            ' copy nothing.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied even when they equal the DataSet's values,
            ' because neither is inherited from the DataSet the way the three settings above are.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base serialization constructor restores the columns and rows from the serialized
            ' data. InitVars then binds each column field to the restored column of the same name.
            ' A name that is absent from the data leaves its field Nothing, because a name lookup
            ' in the column collection returns Nothing for unknown names.
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                ' Each ...Column accessor returns the field cached by InitClass or by the most
                ' recent InitVars. The PersonRow properties index rows through these accessors, so
                ' the accessors must point at this table's own columns.
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property person_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnperson_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property deceased_date_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_mo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property deceased_date_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_yr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property last_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlast_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property first_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfirst_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property middle_namesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmiddle_names
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property national_idColumn() As Global.System.Data.DataColumn
            Get
                ' national_id is stored as a String column. No format or length is imposed on it
                ' in this class.
                Return Me.columnnational_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birthdate_dyColumn() As Global.System.Data.DataColumn
            Get
                ' Birth dates are kept as three separate parts: day and month as Byte, year as
                ' Short. Each part can be DBNull on its own, so a year with no day or month fits
                ' without any placeholder values.
                Return Me.columnbirthdate_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birthdate_moColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirthdate_mo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birthdate_yrColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirthdate_yr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property suffixColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuffix
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property honorificColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhonorific
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property preferred_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreferred_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property genderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngender
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property job_titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjob_title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property preferred_language_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreferred_language_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property organizationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnorganization
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property system_use_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsystem_use_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property party_nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparty_name
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property aggregate_site_idColumn() As Global.System.Data.DataColumn
            Get
                ' aggregate_site_id, preferred_locator, for_party_id and education_level are all
                ' Guid columns. Through the multi-value AddPersonRow they can only receive a real
                ' Guid, so Guid.Empty is stored as a value and is not the same as DBNull.
                Return Me.columnaggregate_site_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property alt_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnalt_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property visibilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvisibility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property preferred_locatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpreferred_locator
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property deletedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeleted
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
        Public ReadOnly Property change_datetimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchange_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property merge_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmerge_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IDNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIDNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property for_party_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfor_party_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property contact_role_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncontact_role_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property role_startColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrole_start
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property role_endColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrole_end
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ht35_pkeyColumn() As Global.System.Data.DataColumn
            Get
                ' ht35_pkey is an Integer column. Nothing in this table makes it unique or
                ' required; only id carries a constraint.
                Return Me.columnht35_pkey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property education_levelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columneducation_level
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' This matches Rows.Count. It therefore counts rows in the Deleted state as well,
                ' since those stay in Rows until AcceptChanges. A row removed with RemovePersonRow
                ' is no longer counted.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As PersonRow
            Get
                ' The cast holds for every row in this table's Rows, because rows are created
                ' through NewRowFromBuilder, which always builds a PersonRow. An index outside 0
                ' to Count minus 1 throws from the Rows collection.
                Return CType(Me.Rows(index),PersonRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events mirror the DataTable row events. The overrides further down raise
        ''' them after the base handlers run, with the row already cast to PersonRow and the same
        ''' DataRowAction the base event carried.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PersonRowChanging As PersonRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PersonRowChanged As PersonRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PersonRowDeleting As PersonRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event PersonRowDeleted As PersonRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddPersonRow(ByVal row As PersonRow)
            ' The row must come from this table's NewPersonRow and must still be detached.
            ' Rows.Add applies the PersonPK constraint, so a row whose id is still DBNull or
            ' already used by another row is rejected with an exception and not added.
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddPersonRow( _
                    ByVal id As System.Guid,  _
                    ByVal person_type As String,  _
                    ByVal deceased_date_mo As Byte,  _
                    ByVal deceased_date_yr As Short,  _
                    ByVal last_name As String,  _
                    ByVal first_name As String,  _
                    ByVal middle_names As String,  _
                    ByVal national_id As String,  _
                    ByVal birthdate_dy As Byte,  _
                    ByVal birthdate_mo As Byte,  _
                    ByVal birthdate_yr As Short,  _
                    ByVal suffix As String,  _
                    ByVal honorific As String,  _
                    ByVal preferred_name As String,  _
                    ByVal gender As String,  _
                    ByVal job_title As String,  _
                    ByVal preferred_language_code As String,  _
                    ByVal organization As String,  _
                    ByVal system_use_type As String,  _
                    ByVal party_name As String,  _
                    ByVal aggregate_site_id As System.Guid,  _
                    ByVal alt_id As String,  _
                    ByVal visibility As Short,  _
                    ByVal preferred_locator As System.Guid,  _
                    ByVal deleted As String,  _
                    ByVal change_user_id As String,  _
                    ByVal change_datetime As Date,  _
                    ByVal merge_status As Byte,  _
                    ByVal IDNumber As String,  _
                    ByVal for_party_id As System.Guid,  _
                    ByVal contact_role_type As String,  _
                    ByVal role_start As Date,  _
                    ByVal role_end As Date,  _
                    ByVal ht35_pkey As Integer,  _
                    ByVal education_level As System.Guid) As PersonRow
            ' NewRow returns a detached PersonRow whose columns all start as DBNull, because no
            ' column in InitClass sets a DefaultValue.
            Dim rowPersonRow As PersonRow = CType(Me.NewRow,PersonRow)
            ' Values are matched to columns by position, so this array order must match the column
            ' order in InitClass. For example, the third element, deceased_date_mo, lands in
            ' column index 2. The array holds 35 values for the first 35 columns, so deceased and
            ' deceased_date_dy keep DBNull. Byte, Short, Guid, Date and Integer parameters cannot
            ' carry DBNull, so a 0 or Guid.Empty passed here is stored as a real value.
            Dim columnValuesArray() As Object = New Object() {id, person_type, deceased_date_mo, deceased_date_yr, last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, gender, job_title, preferred_language_code, organization, system_use_type, party_name, aggregate_site_id, alt_id, visibility, preferred_locator, deleted, change_user_id, change_datetime, merge_status, IDNumber, for_party_id, contact_role_type, role_start, role_end, ht35_pkey, education_level}
            rowPersonRow.ItemArray = columnValuesArray
            ' The constraints are checked here, after all values are in place. If Add throws on a
            ' missing or duplicate id, the row stays detached and is never returned.
            Me.Rows.Add(rowPersonRow)
            Return rowPersonRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As System.Guid) As PersonRow
            ' Rows.Find searches on the table's primary key. InitClass makes id that key through
            ' PersonPK, so the key array holds just the one Guid. When no row has that id, Find
            ' returns Nothing and so does this method.
            Return CType(Me.Rows.Find(New Object() {id}),PersonRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            ' The base Clone builds the copy through CreateInstance and copies the schema into it.
            ' InitVars then rebinds the copy's column fields to the copy's own columns by name, so
            ' its accessors never refer to this table's columns.
            Dim cln As PersonDataTable = CType(MyBase.Clone,PersonDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            ' The base class calls CreateInstance whenever it needs a fresh table of the same
            ' type, as in Clone. Returning PersonDataTable keeps those copies typed. This
            ' constructor runs InitClass, so the new instance starts with the full column set.
            Return New PersonDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            ' InitVars finds every column field by name instead of creating it. It is used after
            ' deserialization, after Clone, and after the copy constructor once columns exist. A
            ' renamed or missing column leaves its field Nothing instead of raising an error here.
            Me.columnid = MyBase.Columns("id")
            Me.columnperson_type = MyBase.Columns("person_type")
            Me.columndeceased_date_mo = MyBase.Columns("deceased_date_mo")
            Me.columndeceased_date_yr = MyBase.Columns("deceased_date_yr")
            Me.columnlast_name = MyBase.Columns("last_name")
            Me.columnfirst_name = MyBase.Columns("first_name")
            Me.columnmiddle_names = MyBase.Columns("middle_names")
            Me.columnnational_id = MyBase.Columns("national_id")
            Me.columnbirthdate_dy = MyBase.Columns("birthdate_dy")
            Me.columnbirthdate_mo = MyBase.Columns("birthdate_mo")
            Me.columnbirthdate_yr = MyBase.Columns("birthdate_yr")
            Me.columnsuffix = MyBase.Columns("suffix")
            Me.columnhonorific = MyBase.Columns("honorific")
            Me.columnpreferred_name = MyBase.Columns("preferred_name")
            Me.columngender = MyBase.Columns("gender")
            Me.columnjob_title = MyBase.Columns("job_title")
            Me.columnpreferred_language_code = MyBase.Columns("preferred_language_code")
            Me.columnorganization = MyBase.Columns("organization")
            Me.columnsystem_use_type = MyBase.Columns("system_use_type")
            Me.columnparty_name = MyBase.Columns("party_name")
            Me.columnaggregate_site_id = MyBase.Columns("aggregate_site_id")
            Me.columnalt_id = MyBase.Columns("alt_id")
            Me.columnvisibility = MyBase.Columns("visibility")
            Me.columnpreferred_locator = MyBase.Columns("preferred_locator")
            Me.columndeleted = MyBase.Columns("deleted")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnmerge_status = MyBase.Columns("merge_status")
            Me.columnIDNumber = MyBase.Columns("IDNumber")
            Me.columnfor_party_id = MyBase.Columns("for_party_id")
            Me.columncontact_role_type = MyBase.Columns("contact_role_type")
            Me.columnrole_start = MyBase.Columns("role_start")
            Me.columnrole_end = MyBase.Columns("role_end")
            Me.columnht35_pkey = MyBase.Columns("ht35_pkey")
            Me.columneducation_level = MyBase.Columns("education_level")
            Me.columndeceased = MyBase.Columns("deceased")
            Me.columndeceased_date_dy = MyBase.Columns("deceased_date_dy")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            ' Columns are created in a fixed order that the positional array in AddPersonRow
            ' relies on. Every column uses MappingType.Element, so each value is written as a
            ' child element in XML. Adding, removing or reordering a column here shifts every
            ' later position in that array.
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnperson_type = New Global.System.Data.DataColumn("person_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperson_type)
            Me.columndeceased_date_mo = New Global.System.Data.DataColumn("deceased_date_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_mo)
            Me.columndeceased_date_yr = New Global.System.Data.DataColumn("deceased_date_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_yr)
            Me.columnlast_name = New Global.System.Data.DataColumn("last_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlast_name)
            Me.columnfirst_name = New Global.System.Data.DataColumn("first_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfirst_name)
            Me.columnmiddle_names = New Global.System.Data.DataColumn("middle_names", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmiddle_names)
            Me.columnnational_id = New Global.System.Data.DataColumn("national_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnational_id)
            Me.columnbirthdate_dy = New Global.System.Data.DataColumn("birthdate_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirthdate_dy)
            Me.columnbirthdate_mo = New Global.System.Data.DataColumn("birthdate_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirthdate_mo)
            Me.columnbirthdate_yr = New Global.System.Data.DataColumn("birthdate_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirthdate_yr)
            Me.columnsuffix = New Global.System.Data.DataColumn("suffix", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuffix)
            Me.columnhonorific = New Global.System.Data.DataColumn("honorific", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhonorific)
            Me.columnpreferred_name = New Global.System.Data.DataColumn("preferred_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreferred_name)
            Me.columngender = New Global.System.Data.DataColumn("gender", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngender)
            Me.columnjob_title = New Global.System.Data.DataColumn("job_title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjob_title)
            Me.columnpreferred_language_code = New Global.System.Data.DataColumn("preferred_language_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreferred_language_code)
            Me.columnorganization = New Global.System.Data.DataColumn("organization", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnorganization)
            Me.columnsystem_use_type = New Global.System.Data.DataColumn("system_use_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsystem_use_type)
            Me.columnparty_name = New Global.System.Data.DataColumn("party_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparty_name)
            Me.columnaggregate_site_id = New Global.System.Data.DataColumn("aggregate_site_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnaggregate_site_id)
            Me.columnalt_id = New Global.System.Data.DataColumn("alt_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalt_id)
            Me.columnvisibility = New Global.System.Data.DataColumn("visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvisibility)
            Me.columnpreferred_locator = New Global.System.Data.DataColumn("preferred_locator", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreferred_locator)
            Me.columndeleted = New Global.System.Data.DataColumn("deleted", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeleted)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnmerge_status = New Global.System.Data.DataColumn("merge_status", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_status)
            Me.columnIDNumber = New Global.System.Data.DataColumn("IDNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNumber)
            Me.columnfor_party_id = New Global.System.Data.DataColumn("for_party_id", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfor_party_id)
            Me.columncontact_role_type = New Global.System.Data.DataColumn("contact_role_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncontact_role_type)
            Me.columnrole_start = New Global.System.Data.DataColumn("role_start", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrole_start)
            Me.columnrole_end = New Global.System.Data.DataColumn("role_end", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrole_end)
            Me.columnht35_pkey = New Global.System.Data.DataColumn("ht35_pkey", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnht35_pkey)
            Me.columneducation_level = New Global.System.Data.DataColumn("education_level", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columneducation_level)
            ' deceased and deceased_date_dy are added last. Their fields are bound in InitClass
            ' and InitVars, but there is no ...Column accessor or AddPersonRow parameter for them,
            ' so callers reach them only through the Columns collection or the row indexer by
            ' name.
            Me.columndeceased = New Global.System.Data.DataColumn("deceased", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased)
            Me.columndeceased_date_dy = New Global.System.Data.DataColumn("deceased_date_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_dy)
            ' The final True makes PersonPK the primary key, which sets PrimaryKey to id. That is
            ' what FindByid searches on, and it rejects a DBNull id or a second row with the same
            ' id whenever a row is added or id is changed.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("PersonPK", New Global.System.Data.DataColumn() {Me.columnid}, true))
            ' Making id the primary key already enforces these two settings. Setting them here as
            ' well keeps id non-null and unique even if the primary key is later cleared or
            ' replaced.
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewPersonRow() As PersonRow
            ' The returned row is detached and all of its values are DBNull, including id. id must
            ' be set before the row goes to AddPersonRow, and the row raises no table events until
            ' it is added.
            Return CType(Me.NewRow,PersonRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            ' NewRow calls this hook to build each row. Returning PersonRow is what lets Item,
            ' NewPersonRow and the typed events cast rows to PersonRow.
            Return New PersonRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            ' The base class uses this type when it builds row arrays, for example the result of
            ' Select, so those arrays also hold PersonRow.
            Return GetType(PersonRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The base handler runs first, so handlers on the plain RowChanged event fire before
            ' PersonRowChanged. Checking the event's backing delegate first skips building a
            ' PersonRowChangeEvent when no handler is attached.
            MyBase.OnRowChanged(e)
            If (Not (Me.PersonRowChangedEvent) Is Nothing) Then
                RaiseEvent PersonRowChanged(Me, New PersonRowChangeEvent(CType(e.Row,PersonRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed handlers run while the change is still pending, after any handlers on the
            ' plain RowChanging event.
            MyBase.OnRowChanging(e)
            If (Not (Me.PersonRowChangingEvent) Is Nothing) Then
                RaiseEvent PersonRowChanging(Me, New PersonRowChangeEvent(CType(e.Row,PersonRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' By the time this fires the row is already in the Deleted state. Its current values
            ' cannot be read, and handlers have to read the Original version instead.
            MyBase.OnRowDeleted(e)
            If (Not (Me.PersonRowDeletedEvent) Is Nothing) Then
                RaiseEvent PersonRowDeleted(Me, New PersonRowChangeEvent(CType(e.Row,PersonRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' The typed handlers run before the row is marked Deleted, so its current values can
            ' still be read at this point.
            MyBase.OnRowDeleting(e)
            If (Not (Me.PersonRowDeletingEvent) Is Nothing) Then
                RaiseEvent PersonRowDeleting(Me, New PersonRowChangeEvent(CType(e.Row,PersonRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovePersonRow(ByVal row As PersonRow)
            ' Rows.Remove deletes the row and accepts that change immediately. The row leaves Rows
            ' without remaining as a Deleted entry, whereas calling Delete on the row keeps it as
            ' a pending deletion. The deleting and deleted events still fire.
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            ' This is the schema provider named in the class attribute, used by XML serialization.
            ' It describes the table as a sequence containing any content from the XML Schema
            ' namespace, followed by a diffgram element, and it adds the whole DataSet's schema to
            ' the passed set.
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new dsHT4Merge is created on each call, only to read its Namespace and
            ' serializable schema.
            Dim ds As dsHT4Merge = New dsHT4Merge()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' The schema part may occur zero or more times: MinOccurs is 0 and MaxOccurs is
            ' Decimal.MaxValue, which stands for an unbounded count. Lax processing validates
            ' those elements only where a matching schema is known.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element must appear exactly once. MinOccurs is set to 1 here, and
            ' MaxOccurs keeps its default of 1.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed attribute values carry the DataSet's namespace and the table type name
            ' "PersonDataTable", so the serialized form identifies the table type it belongs to.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "PersonDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' The DataSet's full schema is added to the caller's schema set, so the complex type
            ' returned here can be resolved alongside it.
            xs.Add(ds.GetSchemaSerializable)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class PersonRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The owning table is cached once as the typed PersonDataTable, so each property can
            ' reach its column accessor without casting Table on every access. The builder has
            ' already attached the row to its table, so Me.Table is set by this point.
            Me.tablePerson = CType(Me.Table,PersonDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property id() As System.Guid
            Get
                ' Unlike the other getters, this one has no DBNull handling. On a row fresh from
                ' NewPersonRow, id is still DBNull and the cast raises InvalidCastException
                ' directly rather than StrongTypingException.
                Return CType(Me(Me.tablePerson.idColumn),System.Guid)
            End Get
            Set
                ' Changing id on a row that is already in the table is checked against PersonPK,
                ' so setting a value another row already uses throws.
                Me(Me.tablePerson.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property person_type() As String
            Get
                Try 
                    ' If the column holds DBNull, the conversion to String fails with
                    ' InvalidCastException. That error is rethrown as StrongTypingException with
                    ' the original as its inner exception. Callers have to test the column with
                    ' IsNull before reading a value that may be absent.
                    Return CType(Me(Me.tablePerson.person_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'person_type' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                ' The value is stored through the row indexer. On a row that is already in the
                ' table, outside an explicit edit, this raises the row changing and changed events
                ' with the Change action.
                Me(Me.tablePerson.person_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deceased_date_mo() As Byte
            Get
                Try 
                    ' The Byte column takes any value from 0 through 255, and the setter stores
                    ' whatever Byte it receives. A DBNull month makes this getter throw
                    ' StrongTypingException, the same way as the string properties.
                    Return CType(Me(Me.tablePerson.deceased_date_moColumn),Byte)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_mo' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.deceased_date_moColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property deceased_date_yr() As Short
            Get
                Try 
                    ' The year is a Short, so its values run from -32768 through 32767. A DBNull
                    ' year makes this getter throw in the same way.
                    Return CType(Me(Me.tablePerson.deceased_date_yrColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deceased_date_yr' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.deceased_date_yrColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property last_name() As String
            Get
                Try 
                    ' last_name and first_name follow the same rule as person_type. A DBNull value
                    ' throws StrongTypingException on read, so absent names have to be detected
                    ' with IsNull on the column first.
                    Return CType(Me(Me.tablePerson.last_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'last_name' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.last_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property first_name() As String
            Get
                Try 
                    Return CType(Me(Me.tablePerson.first_nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'first_name' in table 'Person' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePerson.first_nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsvisibilityNull() As Boolean
            ' This reports whether visibility currently holds DBNull. It is the check to make
            ' before relying on a visibility value read through the indexer.
            Return Me.IsNull(Me.tablePerson.visibilityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetvisibilityNull()
            ' Convert.DBNull is the same object as DBNull.Value. Assigning it clears the value,
            ' which a Short setter could not do because a Short can never hold DBNull.
            Me(Me.tablePerson.visibilityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsdeletedNull() As Boolean
            ' The deleted column is a String and is separate from the DataRow's own Deleted state.
            ' This only tests whether that column holds DBNull.
            Return Me.IsNull(Me.tablePerson.deletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetdeletedNull()
            ' This clears the deleted column to DBNull. The row stays in the table, and its
            ' RowState only reflects a column change.
            Me(Me.tablePerson.deletedColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
End Namespace
