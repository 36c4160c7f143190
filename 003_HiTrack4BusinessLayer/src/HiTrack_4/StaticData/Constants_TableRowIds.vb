Imports HiTrack_4.BusinessLayer
Namespace Global.HiTrack_4.StaticData
''' <summary>
''' Role identifiers are kept as upper-case strings. Compare them as Guid or case-insensitively,
''' since string equality in Visual Basic is case-sensitive by default.
''' </summary>
Public Class ContactRoleType
    ''' <summary>
    ''' Each member is a Const String, so it can be used in Select Case and attribute arguments, and
    ''' its value is compiled into every calling assembly; changing one means rebuilding all
    ''' callers. For example, New Guid(Father).ToString() returns the lower-case form
    ''' "caaabbbb-...", which is not equal to Father under the default "=" comparison.
    ''' </summary>
    Public Const Father As String = "CAAABBBB-FA1C-4398-9230-045D3CE59641"
    Public Const BirthMother As String = "CAAABBBB-FA1C-4398-9230-045D3CE59642"
    Public Const LegalGuardian As String = "CAAABBBB-FA1C-4398-9230-045D3CE59643"
    Public Const Kin As String = "CAAABBBB-FA1C-4398-9230-045D3CE59644"
    Public Const PrimaryCareProvider As String = "CAAABBBB-FA1C-4398-9230-045D3CE59645" 'User Set
    Public Const AttendingPhysician As String = "CAAABBBB-FA1C-4398-9230-045D3CE59646" 'User Set
	Public Const AttendingNurse As String = "CAAABBBB-FA1C-4398-9230-045D3CE59647" 'User Set
	Public Const EIServiceProvider As String = "CAAABBBB-FA1C-4398-9230-045D3CE59648"
    Public Const OtherHealthCareProvider As String = "CAAABBBB-FA1C-4398-9230-045D3CE59649"
    Public Const HeadNurse As String = "CAAABBBB-FA1C-4398-9230-045D3CE59650"
    Public Const NursuryCoordinator As String = "CAAABBBB-FA1C-4398-9230-045D3CE59651"
    Public Const EDHIScreeningCoordinator As String = "CAAABBBB-FA1C-4398-9230-045D3CE59652"
    Public Const Administrator As String = "CAAABBBB-FA1C-4398-9230-045D3CE59653"
    Public Const ClinicalAssociate As String = "CAAABBBB-FA1C-4398-9230-045D3CE59654"
    Public Const Employee As String = "CAAABBBB-FA1C-4398-9230-045D3CE59655"
    Public Const Trainee As String = "CAAABBBB-FA1C-4398-9230-045D3CE59656"
	Public Const PrimaryContact As String = "CAAABBBB-FA1C-4398-9230-045D3CE59657"
	Public Const OtherContact As String = "CAAABBBB-FA1C-4398-9230-045D3CE59658"
End Class

''' <summary>
''' Roles with similar meanings in this class and ContactRoleType do not share values.
''' SystemUseType.Guardian ends in 59647, while ContactRoleType.LegalGuardian ends in 59643, and
''' ContactRoleType's 59647 is AttendingNurse. Never map between the two classes by suffix.
''' </summary>
Public Class SystemUseType

    ''' <summary>
    ''' Suffixes repeat those of ContactRoleType from 59641 on, so only the prefix tells the two
    ''' sets apart. 59643 is not used here.
    ''' </summary>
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

Public Class DataFormatDefinition
    ''' <summary>
    ''' The suffixes here start at 00, while most other classes start at 01, and the two ids differ
    ''' only in their last digit. The values are Guid strings, not format patterns, so no phone
    ''' number or SSN can be checked against them directly.
    ''' </summary>
    Public Const USPhoneNumber As String = "1CCCBBBB-FA1C-4398-9230-045D3CE59600"
    Public Const USSsn As String = "1CCCBBBB-FA1C-4398-9230-045D3CE59601"
End Class

''' <summary>
''' The combined ranges are ids of their own. Mild_Moderate (06) equals neither Mild (01) nor
''' Moderate (02), so a test meant to accept a range must name every single and combined value it
''' counts.
''' </summary>
Public Class DegreeOfLoss
	''' <summary>
	''' Suffix order is not severity order (Profound is 03, Severe is 04), so never rank losses by
	''' comparing these values.
	''' </summary>
	Public Const Mild As String = "00DABBBB-FA1C-4398-9230-045D3CE59601"
	Public Const Moderate As String = "00DABBBB-FA1C-4398-9230-045D3CE59602"
	Public Const Profound As String = "00DABBBB-FA1C-4398-9230-045D3CE59603"
	Public Const Severe As String = "00DABBBB-FA1C-4398-9230-045D3CE59604"
	''' <summary>
	''' None (05) and Undetermined (09) are distinct from each other, so "no loss" and "not
	''' determined" need separate checks.
	''' </summary>
	Public Const None As String = "00DABBBB-FA1C-4398-9230-045D3CE59605"
	Public Const Mild_Moderate As String = "00DABBBB-FA1C-4398-9230-045D3CE59606"
	Public Const Moderate_Severe As String = "00DABBBB-FA1C-4398-9230-045D3CE59607"
	Public Const Severe_Profound As String = "00DABBBB-FA1C-4398-9230-045D3CE59608"
	Public Const Undetermined As String = "00DABBBB-FA1C-4398-9230-045D3CE59609"
    ''' <summary>
    ''' Lower case, unlike the other entries in this class.
    ''' </summary>
    Public Const Mild_Severe As String = "00dabbbb-fa1c-4398-9230-045d3ce59610"
End Class
''' <summary>
''' ConfigurationOfLoss.NA and DispositionType.NA share a name but not a value: one ends in 5AAAA,
''' and the other has the 0DD0BBBB prefix and ends in 59603. A record holding one never matches the
''' other, so always qualify NA with its class.
''' </summary>
Public Class ConfigurationOfLoss
	''' <summary>
	''' Shares the DegreeOfLoss prefix; only the suffix sets it apart.
	''' </summary>
	Public Const NA As String = "00DABBBB-FA1C-4398-9230-045D3CE5AAAA"
End Class

''' <summary>
''' The five statuses are unrelated ids. Nothing in this class orders them or says which may follow
''' which, so Scheduled having the highest suffix (05) says nothing about sequence.
''' </summary>
Public Class EventStatusCode
	Public Const Broken_Appointment As String = "EE00BBBB-FA1C-4398-9230-045D3CE59601"
	Public Const Refused As String = "EE00BBBB-FA1C-4398-9230-045D3CE59602"
	Public Const Missed As String = "EE00BBBB-FA1C-4398-9230-045D3CE59603"
	Public Const Complete As String = "EE00BBBB-FA1C-4398-9230-045D3CE59604"
	Public Const Scheduled As String = "EE00BBBB-FA1C-4398-9230-045D3CE59605"
End Class

''' <summary>
''' Only the string value is stored or compared, and no part of a member name appears in it.
''' Renaming a member leaves data untouched but breaks every caller that uses the old name.
''' </summary>
Public Class ActionType
	Public Const Amplification_perscription As String = "00C0BBBB-FA1C-4398-9230-045D3CE59601"
	Public Const Early_Intervention_Referral As String = "00C0BBBB-FA1C-4398-9230-045D3CE59602"
	Public Const Needs_DxABR As String = "00C0BBBB-FA1C-4398-9230-045D3CE59603"
	Public Const Needs_Behavioral As String = "00C0BBBB-FA1C-4398-9230-045D3CE59604"
	Public Const Medical_Follow_up As String = "00C0BBBB-FA1C-4398-9230-045D3CE59605"
	Public Const Needs_OAE_Dx As String = "00C0BBBB-FA1C-4398-9230-045D3CE59606"
	Public Const Monitor_Risks As String = "00C0BBBB-FA1C-4398-9230-045D3CE59607"
	Public Const Needs_Outpatient As String = "00C0BBBB-FA1C-4398-9230-045D3CE59608"

End Class

''' <summary>
''' Only Pass (01) and Refer (02) are the two basic outcomes here, and every other member is a
''' separate id. Code that treats anything other than Pass as a failure will also count
''' Not_Required, Not_Tested or CMV_Refused as failures.
''' </summary>
Public Class TestResult
    Public Const Pass As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59601"
    Public Const Refer As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59602"
    Public Const Invalid As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59603"
    Public Const Could_Not_Test As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59604"
    ''' <summary>
    ''' The Type_ members (05, 06, 07, 09, 11) are interleaved with Abnormal (08) and
    ''' Patent_PE_Tubes (10), so they cannot be picked out by a suffix range and must be listed one
    ''' by one.
    ''' </summary>
    Public Const Type_A_Normal As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59605"
    Public Const Type_B_Flat As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59606"
    Public Const Type_C_Negative_Pressure As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59607"
    Public Const Abnormal As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59608"
    Public Const Type_Ad_Flaccid As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59609"
    Public Const Patent_PE_Tubes As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59610"
    Public Const Type_As_Stiff As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59611"
    ''' <summary>
    ''' Not_Tested, Not_Required, Not_Appropriate, Could_Not_Test and Invalid are five separate ids,
    ''' so a check against one matches none of the others.
    ''' </summary>
    Public Const Not_Tested As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59612"
    Public Const Not_Required As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59613"
	Public Const Not_Appropriate As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59614"

	''' <summary>
	''' In listing order these suffixes run 17, 15, 16, not by value.
	''' </summary>
	Public Const CMV_Refused As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59617"
	Public Const CMV_Detected As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59615"
	Public Const CMV_Not_Detected As String = "FAD0BBBB-FA1C-4398-9230-045D3CE59616"


End Class

Public Class TestType
    ''' <summary>
    ''' The suffixes in this class are hexadecimal. After 59608 the behavioural variants use 5960A
    ''' to 5960C, followed by 59699 and 5969E, and all of these parse as Guid. The suffixes also
    ''' overlap those of TestResult (Tympanometry and Type_A_Normal both end in 59605), so only the
    ''' prefix tells a test type from a result.
    ''' </summary>
    Public Const TEOAE As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59601"
    Public Const DPOAE As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59602"
	''' <summary>
	''' Same letters as Generic_OAE, differing only in case. Both parse to the same Guid, but a
	''' case-sensitive string comparison treats them as different.
	''' </summary>
	Public Const OAE As String = "daf0bbbb-fa1c-4398-9230-045d3ce59699"
    Public Const AABR As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59603"
    Public Const DxABR As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59604"
    Public Const Tympanometry As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59605"
    Public Const Behavioral As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59606"
    Public Const Acoustic_Reflex As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59607"
    ''' <summary>
    ''' Lower case, unlike most entries here; compare it as Guid or case-insensitively.
    ''' </summary>
    Public Const Audiogram_line As String = "daf0bbbb-fa1c-4398-9230-045d3ce59608"
    ''' <summary>
    ''' Same value as Behavioral, so the two cannot be told apart by value.
    ''' </summary>
    Public Const Behavioral_Conventional As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59606"
    ''' <summary>
    ''' BOA, Play and VRA have ids of their own, but Behavioral_Conventional reuses Behavioral's id.
    ''' A check for Behavioral therefore also matches every Conventional record, and the reverse
    ''' holds as well.
    ''' </summary>
    Public Const Behavioral_BOA As String = "DAF0BBBB-FA1C-4398-9230-045D3CE5960A"
    Public Const Behavioral_Play As String = "DAF0BBBB-FA1C-4398-9230-045D3CE5960B"
    Public Const Behavioral_VRA As String = "DAF0BBBB-FA1C-4398-9230-045D3CE5960C"
	''' <summary>
	''' Generic_OAE is the upper-case twin of OAE. A Select Case on the raw string needs both
	''' spellings as separate cases to catch either one.
	''' </summary>
	Public Const Generic_OAE As String = "DAF0BBBB-FA1C-4398-9230-045D3CE59699"
    Public Const CMV_None As String = "DAF0BBBB-FA1C-4398-9230-045D3CE5969E"
End Class

''' <summary>
''' The suffixes run from 01 to 09 with no gaps, one per member, but this class gives that order no
''' meaning, so compare values only for equality.
''' </summary>
Public Class DispositionType
    Public Const FluctuatingConductive As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59601"
    Public Const Mixed As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59602"
    Public Const NA As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59603"
    Public Const PermanentConductive As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59604"
    Public Const Sensorineural As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59605" '(HiTrack)
    Public Const Unknown As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59606"
	''' <summary>
	''' Unknown, Undetermined, NA and NoneSpecified are separate values, so a check for one does not
	''' match the others.
	''' </summary>
	Public Const Undetermined As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59607"
    Public Const Neural As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59608"
	Public Const NoneSpecified As String = "0DD0BBBB-FA1C-4398-9230-045D3CE59609"
End Class
End Namespace

Namespace Global.HiTrack_4.StaticData
Public Class ProtocolState

    ''' <summary>
    ''' The suffixes jump (59643 to 59649, 59660 to 59670, 59673 to 59684), so no id can be derived
    ''' by adding to another.
    ''' </summary>
    Public Const All_Children As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59640"
    ''' <summary>
    ''' Action_Needed (41) through No_Action_Needed (57) form one block, and the later members sit
    ''' after the subordinate marker. Nothing in this class links a subordinate id to a parent
    ''' state.
    ''' </summary>
    Public Const Action_Needed As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59641"
    Public Const Inpatient_Screening As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59642"
    Public Const Need_Inpatient_Scrn As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"
    Public Const Outpatient_Screening As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59649"
	Public Const Need_Outpatient_Appt As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59650"
	Public Const Need_Outpatient_Scrn As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"
    Public Const Evaluation As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59653"
    Public Const Need_Evaluation_Appt As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59654"
	Public Const Need_Evaluation As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59655"
	Public Const Risk_Monitoring As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59656"
    Public Const No_Action_Needed As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59657"

    'Subbordinate Things
    Public Const Passed_Screening As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59659"
    ''' <summary>
    ''' Suffix 59658 is skipped between No_Action_Needed and Passed_Screening. An id built by adding
    ''' one to 59657 would land on a value that no member holds.
    ''' </summary>
    Public Const Completed_Evaluation As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59660"

    Public Const Incomplete_Inpatient As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59670"
    ''' <summary>
    ''' Suffix 59671 is unused, so Need_IP_OAE is 72 rather than the next number after
    ''' Incomplete_Inpatient (70).
    ''' </summary>
    Public Const Need_IP_OAE As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59672"
    Public Const Need_IP_AABR As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59673"

    ''' <summary>
    ''' The two intervention ids are consecutive but separate values, so a test for one never
    ''' matches the other, and code that needs both must check each.
    ''' </summary>
    Public Const Referred_for_Intervention As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59684"
    Public Const Enrolled_in_Intervention As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59685"
End Class
End Namespace
