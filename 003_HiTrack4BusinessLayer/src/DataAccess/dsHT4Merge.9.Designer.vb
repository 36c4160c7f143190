Option Strict Off
Option Explicit On

Namespace DataAccess
Partial Public Class dsHT4Merge
    Inherits BaseDataSet
    
    Partial Public Class BabyDataTable
        Inherits Global.System.Data.TypedTableBase(Of BabyRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddBabyRow( _
                    ByVal id As System.Guid,  _
                    ByVal nursery_level_code As String,  _
                    ByVal total_days_in_any_nicu As Byte,  _
                    ByVal current_location As String,  _
                    ByVal parent_screening_consent As String,  _
                    ByVal parent_data_sharing_consent As String,  _
                    ByVal consent_given_verbally As String,  _
                    ByVal last_coalesce_date As Date,  _
                    ByVal baby_state As String,  _
                    ByVal responsible_facility As String,  _
                    ByVal data_entry_complete As String,  _
                    ByVal protocol_used As String,  _
                    ByVal person_type As String,  _
                    ByVal deceased_date_dy As Byte,  _
                    ByVal deceased_date_mo As Byte,  _
                    ByVal deceased_date_yr As Short,  _
                    ByVal deceased As String,  _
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
                    ByVal system_use_type As String,  _
                    ByVal party_name As String,  _
                    ByVal alt_id As String,  _
                    ByVal visibility As Short,  _
                    ByVal preferred_locator As System.Guid,  _
                    ByVal deleted As String,  _
                    ByVal change_user_id As String,  _
                    ByVal change_datetime As Date,  _
                    ByVal mom_admission As Date,  _
                    ByVal gestation_period As Byte,  _
                    ByVal brn As String,  _
                    ByVal birth_datetime As Date,  _
                    ByVal weight As Short,  _
                    ByVal multiple As String,  _
                    ByVal birth_order As Byte,  _
                    ByVal duration_of_labor As Byte,  _
                    ByVal delivery_type As String,  _
                    ByVal baby_discharge As Date,  _
                    ByVal mom_discharge As Date,  _
                    ByVal birthing_facility_id As String,  _
                    ByVal birth_datetime_option As Byte,  _
                    ByVal merge_status As Byte,  _
                    ByVal IDNumber As String,  _
                    ByVal baby_ehdi_stage As String,  _
                    ByVal tracking_status As String,  _
                    ByVal ht35_UniqueID As String,  _
                    ByVal source_facility As String) As BabyRow
            Dim rowBabyRow As BabyRow = CType(Me.NewRow,BabyRow)
            Dim columnValuesArray() As Object = New Object() {id, nursery_level_code, total_days_in_any_nicu, current_location, parent_screening_consent, parent_data_sharing_consent, consent_given_verbally, last_coalesce_date, baby_state, responsible_facility, data_entry_complete, protocol_used, person_type, deceased_date_dy, deceased_date_mo, deceased_date_yr, deceased, last_name, first_name, middle_names, national_id, birthdate_dy, birthdate_mo, birthdate_yr, suffix, honorific, preferred_name, gender, job_title, preferred_language_code, system_use_type, party_name, alt_id, visibility, preferred_locator, deleted, change_user_id, change_datetime, mom_admission, gestation_period, brn, birth_datetime, weight, multiple, birth_order, duration_of_labor, delivery_type, baby_discharge, mom_discharge, birthing_facility_id, birth_datetime_option, merge_status, IDNumber, baby_ehdi_stage, tracking_status, ht35_UniqueID, source_facility}
            rowBabyRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBabyRow)
            Return rowBabyRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByid(ByVal id As System.Guid) As BabyRow
            Return CType(Me.Rows.Find(New Object() {id}),BabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As BabyDataTable = CType(MyBase.Clone,BabyDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New BabyDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnid = MyBase.Columns("id")
            Me.columnnursery_level_code = MyBase.Columns("nursery_level_code")
            Me.columntotal_days_in_any_nicu = MyBase.Columns("total_days_in_any_nicu")
            Me.columncurrent_location = MyBase.Columns("current_location")
            Me.columnparent_screening_consent = MyBase.Columns("parent_screening_consent")
            Me.columnparent_data_sharing_consent = MyBase.Columns("parent_data_sharing_consent")
            Me.columnconsent_given_verbally = MyBase.Columns("consent_given_verbally")
            Me.columnlast_coalesce_date = MyBase.Columns("last_coalesce_date")
            Me.columnbaby_state = MyBase.Columns("baby_state")
            Me.columnresponsible_facility = MyBase.Columns("responsible_facility")
            Me.columndata_entry_complete = MyBase.Columns("data_entry_complete")
            Me.columnprotocol_used = MyBase.Columns("protocol_used")
            Me.columnperson_type = MyBase.Columns("person_type")
            Me.columndeceased_date_dy = MyBase.Columns("deceased_date_dy")
            Me.columndeceased_date_mo = MyBase.Columns("deceased_date_mo")
            Me.columndeceased_date_yr = MyBase.Columns("deceased_date_yr")
            Me.columndeceased = MyBase.Columns("deceased")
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
            Me.columnsystem_use_type = MyBase.Columns("system_use_type")
            Me.columnparty_name = MyBase.Columns("party_name")
            Me.columnalt_id = MyBase.Columns("alt_id")
            Me.columnvisibility = MyBase.Columns("visibility")
            Me.columnpreferred_locator = MyBase.Columns("preferred_locator")
            Me.columndeleted = MyBase.Columns("deleted")
            Me.columnchange_user_id = MyBase.Columns("change_user_id")
            Me.columnchange_datetime = MyBase.Columns("change_datetime")
            Me.columnmom_admission = MyBase.Columns("mom_admission")
            Me.columngestation_period = MyBase.Columns("gestation_period")
            Me.columnbrn = MyBase.Columns("brn")
            Me.columnbirth_datetime = MyBase.Columns("birth_datetime")
            Me.columnweight = MyBase.Columns("weight")
            Me.columnmultiple = MyBase.Columns("multiple")
            Me.columnbirth_order = MyBase.Columns("birth_order")
            Me.columnduration_of_labor = MyBase.Columns("duration_of_labor")
            Me.columndelivery_type = MyBase.Columns("delivery_type")
            Me.columnbaby_discharge = MyBase.Columns("baby_discharge")
            Me.columnmom_discharge = MyBase.Columns("mom_discharge")
            Me.columnbirthing_facility_id = MyBase.Columns("birthing_facility_id")
            Me.columnbirth_datetime_option = MyBase.Columns("birth_datetime_option")
            Me.columnmerge_status = MyBase.Columns("merge_status")
            Me.columnIDNumber = MyBase.Columns("IDNumber")
            Me.columnbaby_ehdi_stage = MyBase.Columns("baby_ehdi_stage")
            Me.columntracking_status = MyBase.Columns("tracking_status")
            Me.columnht35_UniqueID = MyBase.Columns("ht35_UniqueID")
            Me.columnsource_facility = MyBase.Columns("source_facility")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnnursery_level_code = New Global.System.Data.DataColumn("nursery_level_code", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnursery_level_code)
            Me.columntotal_days_in_any_nicu = New Global.System.Data.DataColumn("total_days_in_any_nicu", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntotal_days_in_any_nicu)
            Me.columncurrent_location = New Global.System.Data.DataColumn("current_location", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncurrent_location)
            Me.columnparent_screening_consent = New Global.System.Data.DataColumn("parent_screening_consent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_screening_consent)
            Me.columnparent_data_sharing_consent = New Global.System.Data.DataColumn("parent_data_sharing_consent", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparent_data_sharing_consent)
            Me.columnconsent_given_verbally = New Global.System.Data.DataColumn("consent_given_verbally", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnconsent_given_verbally)
            Me.columnlast_coalesce_date = New Global.System.Data.DataColumn("last_coalesce_date", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlast_coalesce_date)
            Me.columnbaby_state = New Global.System.Data.DataColumn("baby_state", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_state)
            Me.columnresponsible_facility = New Global.System.Data.DataColumn("responsible_facility", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresponsible_facility)
            Me.columndata_entry_complete = New Global.System.Data.DataColumn("data_entry_complete", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndata_entry_complete)
            Me.columnprotocol_used = New Global.System.Data.DataColumn("protocol_used", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnprotocol_used)
            Me.columnperson_type = New Global.System.Data.DataColumn("person_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnperson_type)
            Me.columndeceased_date_dy = New Global.System.Data.DataColumn("deceased_date_dy", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_dy)
            Me.columndeceased_date_mo = New Global.System.Data.DataColumn("deceased_date_mo", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_mo)
            Me.columndeceased_date_yr = New Global.System.Data.DataColumn("deceased_date_yr", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased_date_yr)
            Me.columndeceased = New Global.System.Data.DataColumn("deceased", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeceased)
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
            Me.columnsystem_use_type = New Global.System.Data.DataColumn("system_use_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsystem_use_type)
            Me.columnparty_name = New Global.System.Data.DataColumn("party_name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnparty_name)
            Me.columnalt_id = New Global.System.Data.DataColumn("alt_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnalt_id)
            Me.columnvisibility = New Global.System.Data.DataColumn("visibility", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvisibility)
            Me.columnpreferred_locator = New Global.System.Data.DataColumn("preferred_locator", GetType(System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpreferred_locator)
            Me.columndeleted = New Global.System.Data.DataColumn("deleted", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeleted)
            Me.columnchange_user_id = New Global.System.Data.DataColumn("change_user_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_user_id)
            Me.columnchange_datetime = New Global.System.Data.DataColumn("change_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchange_datetime)
            Me.columnmom_admission = New Global.System.Data.DataColumn("mom_admission", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmom_admission)
            Me.columngestation_period = New Global.System.Data.DataColumn("gestation_period", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngestation_period)
            Me.columnbrn = New Global.System.Data.DataColumn("brn", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrn)
            Me.columnbirth_datetime = New Global.System.Data.DataColumn("birth_datetime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_datetime)
            Me.columnweight = New Global.System.Data.DataColumn("weight", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnweight)
            Me.columnmultiple = New Global.System.Data.DataColumn("multiple", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmultiple)
            Me.columnbirth_order = New Global.System.Data.DataColumn("birth_order", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_order)
            Me.columnduration_of_labor = New Global.System.Data.DataColumn("duration_of_labor", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnduration_of_labor)
            Me.columndelivery_type = New Global.System.Data.DataColumn("delivery_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndelivery_type)
            Me.columnbaby_discharge = New Global.System.Data.DataColumn("baby_discharge", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_discharge)
            Me.columnmom_discharge = New Global.System.Data.DataColumn("mom_discharge", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmom_discharge)
            Me.columnbirthing_facility_id = New Global.System.Data.DataColumn("birthing_facility_id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirthing_facility_id)
            Me.columnbirth_datetime_option = New Global.System.Data.DataColumn("birth_datetime_option", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbirth_datetime_option)
            Me.columnmerge_status = New Global.System.Data.DataColumn("merge_status", GetType(Byte), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmerge_status)
            Me.columnIDNumber = New Global.System.Data.DataColumn("IDNumber", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDNumber)
            Me.columnbaby_ehdi_stage = New Global.System.Data.DataColumn("baby_ehdi_stage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbaby_ehdi_stage)
            Me.columntracking_status = New Global.System.Data.DataColumn("tracking_status", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntracking_status)
            Me.columnht35_UniqueID = New Global.System.Data.DataColumn("ht35_UniqueID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnht35_UniqueID)
            Me.columnsource_facility = New Global.System.Data.DataColumn("source_facility", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsource_facility)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("dsHT4MergeKey1", New Global.System.Data.DataColumn() {Me.columnid}, true))
            Me.columnid.AllowDBNull = false
            Me.columnid.Unique = true
            Me.columnparent_screening_consent.AllowDBNull = false
            Me.columnparent_data_sharing_consent.AllowDBNull = false
            Me.columnconsent_given_verbally.AllowDBNull = false
            Me.columndeceased.AllowDBNull = false
            Me.columnvisibility.AllowDBNull = false
            Me.columndeleted.AllowDBNull = false
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewBabyRow() As BabyRow
            Return CType(Me.NewRow,BabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New BabyRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(BabyRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.BabyRowChangedEvent) Is Nothing) Then
                RaiseEvent BabyRowChanged(Me, New BabyRowChangeEvent(CType(e.Row,BabyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.BabyRowChangingEvent) Is Nothing) Then
                RaiseEvent BabyRowChanging(Me, New BabyRowChangeEvent(CType(e.Row,BabyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.BabyRowDeletedEvent) Is Nothing) Then
                RaiseEvent BabyRowDeleted(Me, New BabyRowChangeEvent(CType(e.Row,BabyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.BabyRowDeletingEvent) Is Nothing) Then
                RaiseEvent BabyRowDeleting(Me, New BabyRowChangeEvent(CType(e.Row,BabyRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveBabyRow(ByVal row As BabyRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsHT4Merge = New dsHT4Merge()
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
            attribute2.FixedValue = "BabyDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Contact_RoleDataTable
        Inherits Global.System.Data.TypedTableBase(Of Contact_RoleRow)
        
        Private columncontact_id As Global.System.Data.DataColumn
        
        Private columnfor_party_id As Global.System.Data.DataColumn
        
        Private columncontact_role_type As Global.System.Data.DataColumn
        
        Private columnrole_start As Global.System.Data.DataColumn
        
        Private columnrole_end As Global.System.Data.DataColumn
        
        Private columnchange_datetime As Global.System.Data.DataColumn
        
        Private columnchange_user_id As Global.System.Data.DataColumn
        
        Private columnmerge_status As Global.System.Data.DataColumn
        
        Private columnht35_pkey As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Contact_Role"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
    End Class
    
End Class
End Namespace
