Imports HiTrack_4_BL
Imports System

Namespace StaticData
        ''' <summary>
        ''' Names of a two-column criteria table; ScreenerProfileReport renames its copied criteria
        ''' table to the same "criteria" text as tblName.
        ''' </summary>
        Public Class reportCriteria
                Public Const tblName As String = "criteria"
                Public Const firstColumnName As String = "criteriaName"
                Public Const SecondColumnName As String = "criteriaValue"
        End Class
        ''' <summary>
        ''' Name of the advanced-criteria table and of its single description column.
        ''' </summary>
        Public Class reportAdvCriteria
                Public Const tblName As String = "advCriteria"
                Public Const firstColumnName As String = "criteriaDesc"
        End Class
        ''' <summary>
        ''' Display labels for the report filters, one constant per filter.
        ''' </summary>
        Public Class reportFilterName
                Public Const baby_birthdate As String = "Baby Birthdate"
                Public Const inp_date As String = "Inpatient Screening Date"
                Public Const outp_date As String = "Outpatient Screening Date"
                Public Const entered_date As String = "Enter Date"
                Public Const birth_facility As String = "Birth Facility"
                Public Const inp_site As String = "Inpatient Screening Site"
                Public Const nursery As String = "Nursery"
                Public Const inp_status As String = "Inpatient Status"
                Public Const outp_status As String = "Outpatient Status"
                Public Const risk_indicator As String = "Risk Indicator"
                Public Const resp_facility As String = "Responsible Facility"
                Public Const baby_notes As String = "Baby Notes"
                Public Const other_risks As String = "Other Risk Indicator"
                Public Const baby_basket As String = "In Baby Basket"
                Public Const change_date As String = "Change Date"
                Public Const pc_name As String = "Primary Contact Last Name"
                Public Const cdc_initial_dx As String = "CDC Initial Dx is Different"
        End Class
        ''' <summary>
        ''' Stage ids kept as uppercase strings. ScreenerProfileReport builds Guids from the
        ''' Inpatient and Outpatient values before comparing. Guid.ToString yields lowercase, so
        ''' these must be compared with formatted Guids by parsing them or without regard to case.
        ''' </summary>
        Public Class EHDIStage
                Public Const Inpatient As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"
                Public Const Outpatient As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"
                Public Const PreDiagnosis As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59655"
                Public Const PostDiagnosis As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59665"
                Public Const Vision As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59666"
                Public Const LabratoryTesting As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59676"
        End Class
        ''' <summary>
        ''' User-type ids in the same uppercase string form, so the comparison rule given for
        ''' EHDIStage applies to them as well.
        ''' </summary>
        Public Class SystemUseType
                Public Const Physician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59641"
                Public Const Audiologist As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59642"
                Public Const Nurse As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59644"
                Public Const Volunteer As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59645"
                Public Const InsurancePolicyHolder As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59646"
                Public Const Guardian As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59647"
                Public Const Screener As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59648"
                Public Const RegionalOffice As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59649"
                Public Const CentralOffice As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59650"
                Public Const EIServiceCoordinator As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59651"
                Public Const FacilityAdministrator As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59652"
                Public Const HealthVisitor As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59653"
        End Class

        ''' <summary>
        ''' RiskIndicatorReport imports this class, so its constants can be named there without
        ''' qualification; each value is a Guid in string form, grouped under the comments below.
        ''' </summary>
        Public Class HT_Classification
                'Deceased Screening States
                Public Const Refused_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000003C"
                Public Const Transferred_Out_beforeduring_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000003D"
                Public Const No_Inpatient_Information As String = "A1D54BAB-E500-0000-0000-00000000003E"
                Public Const Deceased_beforeduring_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000040"
                'Diagnostic only
                ' HT_Classification.NoOutpToDx
                Public Const NoOutpToDx As String = "A1D54BAB-E500-0000-0000-00000000006A"
                Public Const NoOutpInfo As String = "A1D54BAB-E500-0000-0000-000000000069"
        End Class
End Namespace
