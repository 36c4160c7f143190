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
    Partial Public Class BabyDataTable
        Inherits Global.System.Data.TypedTableBase(Of BabyRow)
        
        ''' <summary>
        ''' Each column field holds a DataColumn reference that its matching read-only property
        ''' below returns unchanged. Until the field is assigned, the field and the property are
        ''' both Nothing, and using Nothing as a row index throws.
        ''' </summary>
        Private columnid As Global.System.Data.DataColumn
        
        Private columnnursery_level_code As Global.System.Data.DataColumn
        
        Private columntotal_days_in_any_nicu As Global.System.Data.DataColumn
        
        Private columncurrent_location As Global.System.Data.DataColumn
        
        Private columnparent_screening_consent As Global.System.Data.DataColumn
        
        Private columnparent_data_sharing_consent As Global.System.Data.DataColumn
        
        Private columnconsent_given_verbally As Global.System.Data.DataColumn
        
        Private columnlast_coalesce_date As Global.System.Data.DataColumn
        
        Private columnbaby_state As Global.System.Data.DataColumn
        
        Private columnresponsible_facility As Global.System.Data.DataColumn
        
        Private columndata_entry_complete As Global.System.Data.DataColumn
        
        Private columnprotocol_used As Global.System.Data.DataColumn
        
        Private columnperson_type As Global.System.Data.DataColumn
        
        Private columndeceased_date_dy As Global.System.Data.DataColumn
        
        Private columndeceased_date_mo As Global.System.Data.DataColumn
        
        Private columndeceased_date_yr As Global.System.Data.DataColumn
        
        Private columndeceased As Global.System.Data.DataColumn
        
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
        
        Private columnsystem_use_type As Global.System.Data.DataColumn
        
        Private columnparty_name As Global.System.Data.DataColumn
        
        Private columnalt_id As Global.System.Data.DataColumn
        
        Private columnvisibility As Global.System.Data.DataColumn
        
        Private columnpreferred_locator As Global.System.Data.DataColumn
        
        Private columndeleted As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnmom_admission As Global.System.Data.DataColumn
        
        Private columngestation_period As Global.System.Data.DataColumn
        
        Private columnbrn As Global.System.Data.DataColumn
        
        Private columnbirth_datetime As Global.System.Data.DataColumn
        
        Private columnweight As Global.System.Data.DataColumn
        
        Private columnmultiple As Global.System.Data.DataColumn
        
        Private columnbirth_order As Global.System.Data.DataColumn
        
        Private columnduration_of_labor As Global.System.Data.DataColumn
        
        Private columndelivery_type As Global.System.Data.DataColumn
        
        Private columnbaby_discharge As Global.System.Data.DataColumn
        
        Private columnmom_discharge As Global.System.Data.DataColumn
        
        Private columnbirthing_facility_id As Global.System.Data.DataColumn
        
        Private columnbirth_datetime_option As Global.System.Data.DataColumn
        
        Private columnmerge_status As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' The capitals in this name are kept as they are in the field name and in the
        ''' IDNumberColumn property. Renaming the column means changing both names, plus any code
        ''' that uses them.
        ''' </summary>
        Private columnIDNumber As Global.System.Data.DataColumn
        
        Private columnbaby_ehdi_stage As Global.System.Data.DataColumn
        
        Private columntracking_status As Global.System.Data.DataColumn
        
        Private columnht35_UniqueID As Global.System.Data.DataColumn
        
        Private columnsource_facility As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Use this constructor to create an empty Baby table on its own, outside any dataset.
        ''' DebuggerNonUserCode makes the debugger step over these members when Just My Code is on,
        ''' so turn that option off to break inside them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            ' The base constructor creates an empty table with no columns and no rows.
            MyBase.New
            ' The name is set before the columns are built, so a DataSet that holds this table can
            ' find it with Tables("Baby").
            Me.TableName = "Baby"
            ' BeginInit and EndInit mark the column setup in InitClass as a single initialization.
            ' The table holds back its initialization work until EndInit runs.
            Me.BeginInit
            Me.InitClass
            ' EndInit must come after InitClass. If it were left out, the table would stay in its
            ' initializing state.
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only the table-level settings from an existing table, not its columns or rows.
        ''' The source table must belong to a DataSet, because table.DataSet is read below without
        ''' any check.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' This setting is copied only when the source table overrides its dataset. Example:
            ' source True in a dataset set to False gives True here. If both are False, nothing is
            ' set, so the new table takes the value of whichever DataSet it joins later.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by their ToString text, which is the culture name. For example
            ' "en-US" against "en-US" counts as equal, so Locale is left unset and is inherited.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            ' The namespace follows the same rule: it is copied only when the source table's
            ' namespace differs from its dataset's namespace.
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, because neither of them is
            ' inherited from a DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' This constructor runs when a serialized Baby table is read back in.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            ' The base constructor restores the table's schema and data from the serialized
            ' stream.
            MyBase.New(info, context)
            ' Only InitVars is called here, not the BeginInit/InitClass/EndInit sequence of the
            ' public constructor, because the base call above has already restored the columns.
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                ' The same DataColumn object comes back on every call. A test such as "col Is
                ' table.idColumn" therefore works, and indexing a row by this object avoids
                ' looking the column up by its name.
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property nursery_level_codeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnursery_level_code
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property total_days_in_any_nicuColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntotal_days_in_any_nicu
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property current_locationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncurrent_location
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property parent_screening_consentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent_screening_consent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property parent_data_sharing_consentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnparent_data_sharing_consent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property consent_given_verballyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnconsent_given_verbally
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property last_coalesce_dateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlast_coalesce_date
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_stateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_state
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property responsible_facilityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresponsible_facility
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property data_entry_completeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndata_entry_complete
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property protocol_usedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnprotocol_used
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
        Public ReadOnly Property deceased_date_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased_date_dy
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
        Public ReadOnly Property deceasedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeceased
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property last_nameColumn() As Global.System.Data.DataColumn
            Get
                ' Some APIs accept only names, such as DataView.Sort and the filter strings used
                ' by Select. For those, pass last_nameColumn.ColumnName rather than a literal, so
                ' the name is written in only one place.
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
                Return Me.columnnational_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birthdate_dyColumn() As Global.System.Data.DataColumn
            Get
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
        Public ReadOnly Property mom_admissionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmom_admission
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property gestation_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngestation_period
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property brnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birth_datetimeColumn() As Global.System.Data.DataColumn
            Get
                ' Returns the cached column object, the same as every other column property in
                ' this table.
                Return Me.columnbirth_datetime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property weightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnweight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property multipleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmultiple
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birth_orderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_order
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property duration_of_laborColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnduration_of_labor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property delivery_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndelivery_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_dischargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_discharge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property mom_dischargeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmom_discharge
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birthing_facility_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirthing_facility_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property birth_datetime_optionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbirth_datetime_option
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
                ' The property name keeps the capitals of its field, columnIDNumber.
                Return Me.columnIDNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property baby_ehdi_stageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbaby_ehdi_stage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property tracking_statusColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntracking_status
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ht35_UniqueIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnht35_UniqueID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property source_facilityColumn() As Global.System.Data.DataColumn
            Get
                ' This is the last of the column accessors; each one simply returns its cached
                ' field.
                Return Me.columnsource_facility
            End Get
        End Property
        
        ''' <summary>
        ''' Browsable(False) hides this property from designer property grids, but code can still
        ''' use it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                ' Rows.Count includes rows whose state is Deleted until AcceptChanges runs.
                ' Example: with 3 loaded rows, after one row's Delete() Count is still 3; after
                ' AcceptChanges it is 2. A row that was Added and then deleted is removed at once.
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As BabyRow
            Get
                ' An index outside 0 to Count-1 throws. The CType cast throws InvalidCastException
                ' if the row at that index is not a BabyRow.
                Return CType(Me.Rows(index),BabyRow)
            End Get
        End Property
        
        ''' <summary>
        ''' These are typed versions of the base DataTable's row-change events. They are declared
        ''' with the BabyRowChangeEventHandler delegate.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BabyRowChanging As BabyRowChangeEventHandler
        
        ''' <summary>
        ''' This is the after-change event of the same pair as BabyRowChanging.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BabyRowChanged As BabyRowChangeEventHandler
        
        ''' <summary>
        ''' This is the delete-side event of the typed event set, declared with the same delegate.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BabyRowDeleting As BabyRowChangeEventHandler
        
        ''' <summary>
        ''' This is the after-delete event that matches BabyRowDeleting.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event BabyRowDeleted As BabyRowChangeEventHandler
        
        ''' <summary>
        ''' Adds a row built by this table's own row factory, and its RowState becomes Added. A row
        ''' that already belongs to a table, or that was made by a different table, is rejected with
        ''' an exception. Any constraint violation also throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddBabyRow(ByVal row As BabyRow)
            ' Adding a row raises the base DataTable row events, and it checks any constraints
            ' defined on the table.
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
End Namespace
