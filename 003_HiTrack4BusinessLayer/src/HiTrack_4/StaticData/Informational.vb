' Gathers the program's fixed identifiers and texts as constants in holder classes. These are
' GUID-formatted strings for protocols, stages, tracking statuses, facility types,
' classifications, letter types, user groups, state transitions and settings keys, plus
' access-right names, report table and column names, colours and the user-facing messages in
' Informational. None of the classes has methods or instance state, so callers read each value
' through the class name and every part of the program sees the same string. Every constant is a
' String except DB_Version. Const values are substituted into the code that reads them, so a
' changed value reaches another project only once that project is rebuilt.
Imports HiTrack_4.BusinessLayer
Namespace Global.HiTrack_4.StaticData
    ''' <summary>
    ''' Protocol identifiers. There are six constants but only five distinct values, and those five
    ''' differ only in their last group of digits.
    ''' </summary>
    Public Class HT_Protocol

        ''' <summary>
        ''' Default_2_Stage and Two_Stage_Automated_Pass_Manual_Non_Pass hold the identical string.
        ''' A stored id equal to one is therefore equal to the other, and changing either value
        ''' breaks that equality for every caller.
        ''' </summary>
        Public Const Default_2_Stage As String = "ABABABAB-FA1C-4398-9230-045D31321600"
        Public Const Two_Stage_Automated_Pass_Manual_Non_Pass As String = "ABABABAB-FA1C-4398-9230-045D31321600"
        Public Const Two_Stage_Fully_Automated As String = "ABABABAB-FA1C-4398-9230-045D31321777"
        Public Const Two_Stage_Manual As String = "ABABABAB-FA1C-4398-9230-045D31329999"
        Public Const Two_Stage_Inpatient_Automated_Only As String = "ABABABAB-FA1C-4398-9230-045D3132BBBB"
        Public Const Two_Stage_Dual_Technology_Auto_Pass As String = "ABABABAB-FA1C-4398-9230-045D3132E2E2"

    End Class

    ''' <summary>
    ''' Six stage identifiers that share their first four groups. Only the last group tells one
    ''' stage from another, so comparisons must cover the whole string.
    ''' </summary>
    Public Class EHDIStage
        Public Const Inpatient As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59643"
        Public Const Outpatient As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59652"
        Public Const PreDiagnosis As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59655"
        Public Const PostDiagnosis As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59665"
        Public Const VisionScreening As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59666"
        ''' <summary>
        ''' This value is the same string as StateTransition.EvalWithoutScrn_from_NIS_to_NEA. An id
        ''' on its own cannot show which of the two it means; the class it is compared against
        ''' decides that.
        ''' </summary>
        Public Const LabratoryTesting As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59676"
    End Class

    ''' <summary>
    ''' Six status ids whose last group runs 1 through 6 in declaration order. Code should still
    ''' compare against the named constant rather than rely on that position.
    ''' </summary>
    Public Class TrackingStatus
        Public Const In_Progress As String = "AD105D1A-B10F-ACE0-0000-000000000001"
        Public Const Refused As String = "AD105D1A-B10F-ACE0-0000-000000000002"
        Public Const Transferred_Out As String = "AD105D1A-B10F-ACE0-0000-000000000003"
        Public Const Deceased As String = "AD105D1A-B10F-ACE0-0000-000000000004"
        Public Const Lost As String = "AD105D1A-B10F-ACE0-0000-000000000005"
        Public Const Complete As String = "AD105D1A-B10F-ACE0-0000-000000000006"
    End Class

    ''' <summary>
    ''' Declaration order does not follow the values. Sorting these ids as strings gives Hospital
    ''' (…01), Home (…02), Clinic (…03), ProviderOffice (…04), OtherFacility (…05).
    ''' </summary>
    Public Class FacilityType
        Public Const Hospital As String = "FFF0BBBB-FA1C-4398-9230-045D3CE59601"
        Public Const Clinic As String = "FFF0BBBB-FA1C-4398-9230-045D3CE59603"
        Public Const Home As String = "FFF0BBBB-FA1C-4398-9230-045D3CE59602"
        Public Const ProviderOffice As String = "FFF0BBBB-FA1C-4398-9230-045D3CE59604"
        Public Const OtherFacility As String = "FFF0BBBB-FA1C-4398-9230-045D3CE59605"
    End Class

    ''' <summary>
    ''' Classification ids, split by blank lines into blocks by stage. The final digits are not a
    ''' continuous run: they go from …3E to …40, from …86 to …88 and from …8D to …96. Ids therefore
    ''' cannot be produced by incrementing a neighbour and must be taken from these constants.
    ''' </summary>
    Public Class HTCLassification
        Public Const Inpatient_Pass As String = "A1D54BAB-E500-0000-0000-00000000001A"
        Public Const Inpatient_Referred As String = "A1D54BAB-E500-0000-0000-00000000001B"

        Public Const Missed_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000003A"
        Public Const Inconclusive_Inpatient_Results As String = "A1D54BAB-E500-0000-0000-00000000003B"

        Public Const Refused_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000003C"
        Public Const Transferred_Out_beforeduring_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000003D"
        Public Const No_Inpatient_Information As String = "A1D54BAB-E500-0000-0000-00000000003E"
        Public Const Deceased_beforeduring_Inpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000040"

        ''' <summary>
        ''' The outpatient block runs …61 through …6A with no gaps. The first three entries are
        ''' results, and the rest record why screening did or did not happen.
        ''' </summary>
        Public Const Outpatient_Pass As String = "A1D54BAB-E500-0000-0000-000000000061"
        Public Const Outpatient_Refer As String = "A1D54BAB-E500-0000-0000-000000000062"
        Public Const Outpatient_Inconclusive_Results As String = "A1D54BAB-E500-0000-0000-000000000063"

        Public Const FollowUp_Discontinued_beforeduring_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000064"
        Public Const Broken_Appointment_for_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000065"
        Public Const Refused_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000066"
        Public Const Scheduled_for_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000067"
        Public Const Deceased_beforeduring_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-000000000068"
        Public Const No_Outpatient_Information As String = "A1D54BAB-E500-0000-0000-000000000069"
        Public Const Go_directly_to_Evaluation_without_Outpatient_Screening As String = "A1D54BAB-E500-0000-0000-00000000006A"

        Public Const Normal_Hearing_after_Evaluation As String = "A1D54BAB-E500-0000-0000-000000000081"
        Public Const FollowUp_Discontinued_beforeduring_Evaluation As String = "A1D54BAB-E500-0000-0000-000000000082"
        Public Const Need_to_Locate_for_Evaluation As String = "A1D54BAB-E500-0000-0000-000000000083"
        Public Const Refused_Evaluation As String = "A1D54BAB-E500-0000-0000-000000000084"
        Public Const Evaluation_in_Process As String = "A1D54BAB-E500-0000-0000-000000000085"
        Public Const Confirmed_Loss_after_Evaluation As String = "A1D54BAB-E500-0000-0000-000000000086"
        Public Const Deceased_beforeduring_Eval As String = "A1D54BAB-E500-0000-0000-000000000088"

        ''' <summary>
        ''' The intervention entries continue the …8x run of the evaluation block (…89 to …8D).
        ''' Their last two digits alone do not tell an evaluation id from an intervention id.
        ''' </summary>
        Public Const Deceased_beforeduring_Intervention As String = "A1D54BAB-E500-0000-0000-000000000089"
        Public Const No_Intervention_Info As String = "A1D54BAB-E500-0000-0000-00000000008A"
        Public Const Enrolled_in_Intervention As String = "A1D54BAB-E500-0000-0000-00000000008B"
        Public Const FollowUp_Discontinued_beforeduring_Intervention As String = "A1D54BAB-E500-0000-0000-00000000008C"
        Public Const Refused_Intervention As String = "A1D54BAB-E500-0000-0000-00000000008D"
        'Completion Status --------------------------------------
        Public Const Out_of_Juris_No_Eval As String = "A1D54BAB-E500-0000-0000-000000000096"
    End Class

    ''' <summary>
    ''' Most letter ids come in PC/Physician pairs on consecutive values, for example
    ''' InpatientPassPC …800 and InpatientPassPhysician …801. The custom letters break this pattern:
    ''' the three PC letters take …816 to …818 and their Physician counterparts follow at …819 to
    ''' …81B.
    ''' </summary>
    Public Class letterType
        Public Const InpatientPassPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59800"
        Public Const InpatientPassPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59801"
        Public Const InpatientReferPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59802"
        Public Const InpatientReferPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59803"
        Public Const InpatientRefusalPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59804"
        Public Const InpatientRefusalPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59805"
        Public Const InpatientMissedPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59806"
        Public Const InpatientMissedPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59807"

        Public Const OutpatientBrokenApptPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59808"
        Public Const OutpatientBrokenApptPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59809"
        Public Const ContactAttemptPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980A"
        Public Const ContactAttemptPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980B"
        Public Const OutpatientPassPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980C"
        Public Const OutpatientPassPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980D"
        Public Const OutpatientRefusalPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980E"
        Public Const OutpatientRefusalPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5980F"
        Public Const DxABRReferPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59810"
        Public Const DxABRReferPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59811"
        Public Const BehavioralReferPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59812"
        Public Const BehavioralReferPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59813"
        Public Const RiskMonitorPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59814"
        Public Const RiskMonitorPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59815"
        Public Const CustomLetter1PC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59816"
        Public Const CustomLetter2PC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59817"
        Public Const CustomLetter3PC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59818"
        Public Const CustomLetter1Physician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59819"
        Public Const CustomLetter2Physician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981A"
        Public Const CustomLetter3Physician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981B"
        '---intervention letters
        Public Const EIReferPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981C"
        Public Const EIReferPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981D"
        Public Const OAEReferPC As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981E"
        Public Const OAEReferPhysician As String = "CCCCCCCC-FA1C-4398-9230-045D3CE5981F"
        ''' <summary>
        ''' This is the only letter here with no PC/Physician partner. It takes the next value after
        ''' OAEReferPhysician, …820.
        ''' </summary>
        Public Const EIProgramLetter As String = "CCCCCCCC-FA1C-4398-9230-045D3CE59820"
    End Class

    ''' <summary>
    ''' Two preset ids that differ only in their last digit (…00 and …01).
    ''' </summary>
    Public Class MCR_Method_Preset
        Public Const Ranked_by_Result_only As String = "FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC00"
        Public Const Ranked_by_AABR_First_then_Result As String = "FAB10BAF-EA45-1CE0-0000-3DEEBA3DFC01"
    End Class

    ''' <summary>
    ''' Three consecutive ids, ending …207, …208 and …209 in declaration order.
    ''' </summary>
    Public Class MCR_Method
        Public Const Left_Disposition As String = "CAFE0BAD-FA1C-4398-9230-045F3CA22207"
        Public Const Right_Disposition As String = "CAFE0BAD-FA1C-4398-9230-045F3CA22208"
        Public Const SF_Disposition As String = "CAFE0BAD-FA1C-4398-9230-045F3CA22209"
    End Class

    ''' <summary>
    ''' Spanish ends in …59601, like FacilityType.Hospital. The two differ in their first group, so
    ''' only a comparison of the full string keeps them apart.
    ''' </summary>
    Public Class World_Language
        Public Const English As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59600"
        Public Const Spanish As String = "CCCCBBBB-FA1C-4398-9230-045D3CE59601"
    End Class

    Public Class Risk_Indicator
        Public Const NICU_48_HRS As String = "A0C0BBB1-FA1C-4398-9230-045D3CE59602"
        Public Const Birth_Weight As String = "A0C0BBB1-FA1C-4398-9230-045D3CE59605"

    End Class

    ''' <summary>
    ''' Missed_Inpatient_Auto differs from the other transitions in its middle groups (EEEE-EEEE
    ''' rather than 4398-9230). The remaining values do not follow declaration order either.
    ''' </summary>
    Public Class StateTransition
        Public Const Missed_Inpatient_Auto As String = "BBBBBBBB-FA1C-EEEE-EEEE-045D3CE59127"
        Public Const Missed_from_NIS_to_NOA As String = "BBBBBBBB-FA1C-4398-9230-045D3CE596A5"
        Public Const NeedToLocate_from_NOA_to_N2L As String = "BBBBBBBB-FA1C-4398-9230-045D3CE596AA"
        Public Const NeedToLocate_from_NOS_to_N2L As String = "BBBBBBBB-FA1C-4398-9230-045D3CE596AB"
        'Outpatient Screening Scheduled
        Public Const ApptMade_from_NOA_to_NOS As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59657"
        ''' <summary>
        ''' This value is the same string as EHDIStage.LabratoryTesting. Checking an id against both
        ''' classes matches in both places.
        ''' </summary>
        Public Const EvalWithoutScrn_from_NIS_to_NEA As String = "BBBBBBBB-FA1C-4398-9230-045D3CE59676"
        Public Const EvalWithoutScrn_from_NOA_to_NEA As String = "BBBBBBBB-FA1C-4398-9230-045D3CE596B2"
        Public Const EvalWithoutScrn_from_NOS_to_NEA As String = "BBBBBBBB-FA1C-4398-9230-045D3CE596B3"

    End Class

    ''' <summary>
    ''' Name of a table and of its two columns. Holding them as constants lets code that creates the
    ''' table and code that reads columns by name use exactly the same strings, for example
    ''' "criteriaName" and "criteriaValue".
    ''' </summary>
    Public Class reportCriteria
        Public Const tblName As String = "criteria"
        Public Const firstColumnName As String = "criteriaName"
        Public Const SecondColumnName As String = "criteriaValue"

    End Class

    ''' <summary>
    ''' Unlike reportCriteria, this table has only one column name defined.
    ''' </summary>
    Public Class reportAdvCriteria
        Public Const tblName As String = "advCriteria"
        Public Const firstColumnName As String = "criteriaDesc"

    End Class

    ''' <summary>
    ''' Message texts shown to users, plus the VersionNumber and DB_Version values. Multi-line
    ''' messages are joined with &amp; across continuation lines and broken with vbLf only. This is
    ''' a valid constant expression because every operand is a literal or the vbLf constant.
    ''' </summary>
    Public Class Informational
        '4.6.4 - 4Mar2016

        Public Const Copyright As String = "2004 - 2017"
        Public Const VersionNumber As String = "4.6.4"

        ''' <summary>
        ''' The pieces are joined without any separator, so each literal carries its own leading or
        ''' trailing space. Dropping one of those spaces runs two words together in the displayed
        ''' text.
        ''' </summary>
        Public Const LegalUsageInfo As String = "HI*TRACK was developed by Northfield Institute (NFI) " _
   & "to assist in the management of data and patient information in early hearing " _
   & "detection and intervention (EHDI) programs. Use of this program without the " _
   & "express permission of NFI is expressly prohibited.  Information about obtaining " _
   & "the software can be obtained by calling " _
   & " (555) 010-0199.  Technical support can be obtained by calling" _
   & " (555) 010-0199."

        Public Const WRONG_PUBLIC_KEY_MESSAGE As String = "Could not decrypt file.  This file may have been encrypted with a different Public Key!"

        Public Const FIX_CODES_BLURB As String = "HI*TRACK will create unknown code placeholders when importing data with unknown values.  Use this tool to resolve these placeholders."

        Public Const EXPORT_INFORMATION As String = "This utility will export your program information to a file for transfer into another installation or for other screening machine software"

        Public Const MERGE_FACILITY_NOT_FOUND As String = "HI*TRACK cannot find the facility associated with this data transfer. "

        Public Const FACILITY_ADD_WILL_MERGE As String = "HI*TRACK will now add the facility and then merge the data."

        Public Const NON_FACILITY_MERGE As String = "HI*TRACK is importing data for the facility specified by this file."

        Public Const USER_HAS_NO_RIGHTS_TO_MERGE As String = "HI*TRACK cannot import data from this file.  Current user does not have access rights to import from this facility."

        Public Const INDICATE_PRINTING_SUCCESSFUL As String = "Please indicate printing success by selecting Yes or No below."

        Public Const ENTER_LETTER_CONTACT_FIRST_MESSAGE As String = "You cannot use Letters features until you enter a Primary Contact for the current Facility or Facility Group."
        'ALT_ID_CODE_WRONG_LENGTH
        Public Const ALT_ID_CODE_WRONG_LENGTH As String = "Warning:  To enable matching with data coming from screening equipment files (TXT, DBF) or HITRACK 3.5 ETFs this code must be the correct length."
        ''' <summary>
        ''' This is the only numeric constant in the file. It is declared As Short, so comparisons
        ''' against it are numeric, not textual.
        ''' </summary>
        Public Const DB_Version As Short = 91
        Public Const BLANK_AMPLIFICATION_FITTED_DATE As String = "Without a fitted date, this record will not be counted on the JCIH 2007 Benchmark for Amplification Report."

        ''' <summary>
        ''' Repeats the first sentence of BLANK_AMPLIFICATION_FITTED_DATE and then adds OK and
        ''' Cancel instructions. The double vbLf leaves a blank line before them. If the shared
        ''' sentence is reworded, both constants have to be changed to stay in step.
        ''' </summary>
        Public Const BLANK_AMPLIFICATION_FITTED_DATE_WIN As String = "Without a fitted date, this record will not be counted on the JCIH 2007 Benchmark for Amplification Report." & vbLf & vbLf & _
            "Click OK to save without a Date Fitted." & vbLf & _
            "Click Cancel to return to the Amplification screen and add a Date Fitted."

        ''' <summary>
        ''' A single sentence group joined from three literals; each continuation piece starts with
        ''' the space that separates it from the previous one.
        ''' </summary>
        Public Const SHOW_HELP_MESSAGE As String = "If this entry is shown it will be included in drop-downs for new data entry.  Turning off the [Show] feature " _
     & "allows you to retire unused medical people and pick lists.  Unshown entires will retain their association " _
     & "with baby records.  A locked drop-down is shown within a baby record when an unshown entry is being used."

        Public Const ALL_FOLDER_DESCRIPTION As String = "This folder shows all babies born within in the specified DOB range for the current Facility/Facility Group."

        Public Const REGISTRATION_IS_NEW_MESSAGE As String = "If you or your state have purchased HITRACK please enter your Registration code below.  For purchase information call the HITRACK Help Desk at 1-555-010-0199."

        Public Const REGISTRATION_EXPIRATION_MESSAGE As String = "Your HITRACK registration has expired.  Call the HITRACK Help Desk at 1-555-010-0199 for a Registration code."

        Public Const REGISTRATION_EXPIRATION_WARNING_MESSAGE As String = "Your HITRACK registration will expire soon and some features will be disabled.  Call the HITRACK Help Desk at 1-555-010-0199 for a Registration code."
        ''' <summary>
        ''' The text contains the token $FOLDERNAME, which a caller has to replace before showing
        ''' it. For example, Replace(NO_BABIES_IN_THIS_FOLDER, "$FOLDERNAME", name) turns it into a
        ''' sentence naming that folder.
        ''' </summary>
        Public Const NO_BABIES_IN_THIS_FOLDER As String = "No babies matching this criteria were found in the $FOLDERNAME list.  You may need to change your filter options."
        Public Const HEARING_DISPOSITION_ENTRY_REMINDER As String = "In most cases, the Hearing Disposition screen should now be used to enter any types and degrees of Hearing Loss.  This will allow HITRACK to report the information you have entered."
        ''' <summary>
        ''' This pairs with BABIES_IN_IP_FOLDERS_NOT_INCLUDED; the two sentences differ only by the
        ''' word NOT.
        ''' </summary>
        Public Const BABIES_IN_IP_FOLDERS_INCLUDED As String = "Babies needing Inpatient screening are included."
        Public Const BABIES_IN_IP_FOLDERS_NOT_INCLUDED As String = "Babies needing Inpatient screening are NOT included."
        ''' <summary>
        ''' The vbLf puts the second sentence on its own line. The &amp; _ continuation keeps the
        ''' whole value one constant.
        ''' </summary>
        Public Const DUPLICATE_FACILITY_WARNING As String = "Warning:  Duplicate Facility names have been detected and will not allow Facility Groups to function properly." & vbLf & _
                                                            "Please resolve the duplicates before working on facility groups."


        ''' <summary>
        ''' Four login outcomes, each with its own text. Only the expired-password text tells the
        ''' user to click OK and go on to set a new password.
        ''' </summary>
        Public Const LOGIN_INVALID_PASSWORD As String = "The Username and Password are not associated with an active user."
        Public Const LOGIN_EXPIRED_ACCOUNT As String = "Your account has expired. Contact your coordinator to renew your account."
        Public Const LOGIN_DISABLED_ACCOUNT As String = "Your account is disabled. Contact your coordinator to reactivate your account."
        Public Const LOGIN_EXPIRED_PASSWORD As String = "Your password has expired or has been reset. Click OK to set a new password."
        Public Const TRANSFER_HISTORY_DESCRIPTION As String = "This baby will appear on the Transferred Out baby list for any facilities listed in the Transferred From column."
        ''' <summary>
        ''' Holds only the wording of the password criteria; nothing in this class checks a
        ''' password. Of the four categories A to D, the text requires three. The leading double
        ''' vbLf leaves a blank line after the heading.
        ''' </summary>
        Public Const STRONG_PASSWORD_DESCRIPTION As String = "In order to safeguard your data, the password must meet the following criteria:" _
            & vbLf _
            & vbLf & "1. Not contain the username used to login to Windows" _
            & vbLf & "2. Be at least eight characters in length" _
            & vbLf & "3. Contain characters from three of the following categories:" _
            & vbLf & "   A. English uppercase characters (A through Z)" _
            & vbLf & "   B. English lowercase characters (a through z)" _
            & vbLf & "   C. Base 10 digits (0 through 9)" _
            & vbLf & "   D. Non-alphabetic characters (for example, !, $, #, %)"

        Public Const Report_Partial_Quarter_Warning_Message As String = "Warning: Data between partial quarters (when the quarter does not start on the 1st) will be shown in a preceeding quarter. "
        Public Const SAVED_CHANGES_FOR_CURRENT_ACCOUNT As String = "You've saved changes to the currently logged-in account.  You must log out and back in for these changes to take effect."

        ''' <summary>
        ''' A warning, not a block: it says a Transfer History record should be entered "in most
        ''' cases", so the wording allows saving without one.
        ''' </summary>
        Public Const BABY_RESP_FACILITY_CHANGED_WITHOUT_HISTORY_ENTRIES As String = "Warning:  In most cases a Transfer History record should be entered when the Responsible Facility is changed."

        Public Const TRANSFER_RECALL_MESSAGE As String = "Use Tracking Options to reactivate this record."

        Public Const MINIMUM_DOB_ERROR_MESSAGE As String = "Baby Minimum DOB cannot be later than Today's Date"

        Public Const NOTES_PREVIEW_WITHOUT_SAVING_BABY As String = "Notes are not available until the record is saved."

        Public Const BORN_OUTSIDE_OF_CURRENT_FACILITYGROUP As String = "You have selected a Birthing Facility that is not included in the current Facility Group. After saving, change to this facility to see the record."
        Public Const LETTER_TEXT_WILL_BE_GENERATED_FOR_HISTORICAL As String = "Warning:  Some selected historical letters were not generated by this system or were selected to never print.  New Letter text will be generated based on your current settings and templates."

        ''' <summary>
        ''' The text ends in a question, so it reads correctly only where the user is offered a
        ''' choice to proceed or stop.
        ''' </summary>
        Public Const CLEAR_RESET_TRACKING_OPTIONS_WARNING As String = "This option will clear the baby's Tracking History and reset the record back to the beginning folder of your protocol. A copy of the cleared data will be logged in Notes. This action is not reversible. Do you want to proceed?"
        Public Const COMBINE_RECORDS_PROMPT_TO_CHOOSE_FIELDS As String = "Use the checkboxes to specify which incoming fields will overwrite existing field contents."

        ''' <summary>
        ''' Each double vbLf separates a paragraph with a blank line. The single vbLf pieces carry
        ''' the paragraph text on the same line as the break.
        ''' </summary>
        Public Const HELP_INFORMATION As String = "Our Help Desk will happily assist you with any questions or technical issues." _
    & vbLf _
    & vbLf & "They can be phoned at (555)010-0199 or emailed at helpdesk@northfield-institute.example ." _
    & vbLf _
    & vbLf & "Our website has video tours, quick start guides, and a detailed manual available, all at http://www.northfield-institute.example ."

    End Class

    ''' <summary>
    ''' Access-right names held as plain text. A constant's name and its value can differ, for
    ''' example Administration is "System Administrator" and Transfer_Data_Out is "State / Regional
    ''' Transfer", so matching must use the value. Administration_Guid is the only GUID-formatted
    ''' entry here and is written in lower case.
    ''' </summary>
    Public Class AccessRights
        Public Const Baby As String = "Baby"
        Public Const Diagnostics As String = "Diagnostics"
        Public Const Reports As String = "Reports"
        Public Const Letters As String = "Letters"
        Public Const MergeData As String = "Merge Data"
        Public Const Administration As String = "System Administrator"
        Public Const FacilityAdministration As String = "Facility Administrator"
        Public Const Tools As String = "Tools"
        Public Const AdvancedTools As String = "Advanced Tools"
        Public Const AddNewRecords As String = "Add New Records"
        Public Const EditExistingRecords As String = "Edit Existing Records"
        Public Const Transfer_Data_Out As String = "State / Regional Transfer"
        Public Const Record_Combination As String = "Record Combination"
        Public Const Medical_Person_Settings As String = "Medical People Settings"
        Public Const Screening As String = "Screening"
        Public Const ClearMergeData As String = "Clear Merge Data"
        Public Const ResolveMergeData As String = "Resolve Merge Data"
        Public Const ExternalLinks As String = "External Links"
        Public Const Administration_Guid As String = "fdd4487c-25f1-415a-87ca-92620119125e"
        Public Const Lab_Testing As String = "Lab Testing"
        Public Const CDC_Report As String = "CDC Report"
        Public Const Intervention As String = "Intervention"

    End Class

    ''' <summary>
    ''' User group ids. Merge_Staff and Facility_Administrators differ only in their last digit
    ''' (…EB30 and …EB31).
    ''' </summary>
    Public Class UserGroup
        Public Const Administrators As String = "F18F29CE-A67B-4871-90E5-92620118DE17"
        Public Const Data_Entry_Staff As String = "3324FE7B-97DE-421F-8F2F-92620118E647"
        Public Const Screeners As String = "EFB33BF6-E034-4534-9413-92620118EE34"
        Public Const Merge_Staff As String = "2CCCF800-EDCF-443C-9FE1-944600B4EB30"
        ''' <summary>
        ''' Written in lower case, unlike the other groups. It matches Data_Entry_Staff in its first
        ''' four groups apart from case and differs in the last. A case-sensitive String comparison
        ''' against an upper-case form of this id would not match, so comparing it needs IgnoreCase
        ''' or parsing both sides as Guid.
        ''' </summary>
        Public Const View_Only_Staff As String = "3324fe7b-97de-421f-8f2f-92620118e758"
        Public Const Facility_Administrators As String = "2CCCF800-EDCF-443C-9FE1-944600B4EB31"
    End Class

    ''' <summary>
    ''' Three shortcut ids whose last group runs 1 through 3.
    ''' </summary>
    Public Class QuickAddShortcuts
        Public Const Transfer_Entry As String = "AAAAAAAA-AAAA-AAAA-AAAA-000000000001"
        Public Const Refused_Entry As String = "AAAAAAAA-AAAA-AAAA-AAAA-000000000002"
        Public Const Deceased_Entry As String = "AAAAAAAA-AAAA-AAAA-AAAA-000000000003"
    End Class

    ''' <summary>
    ''' Overwrite choices held as display labels. Two values do not match their constant names:
    ''' If_row_newer holds "If newer", and if_field_newer is all lower case. Text compared against
    ''' these must match exactly, including case, when compared ordinally.
    ''' </summary>
    Public Class OverWriteLabel
        Public Const Always As String = "Always"
        Public Const If_blank As String = "If blank"
        Public Const If_row_newer As String = "If newer"
        Public Const if_field_newer As String = "if field newer"
        Public Const Never As String = ""
    End Class


    ''' <summary>
    ''' Nested classes group the email settings keys. Each constant is a GUID-formatted key rather
    ''' than the setting's value, so SMTP_Server_Password, for instance, holds an identifier and no
    ''' password text.
    ''' </summary>
    Public Class EmailSettings
        Public Class SMTP
            ''' <summary>
            ''' The SMTP keys run …A820 through …A828 in declaration order. The MAPI key continues
            ''' that run at …A829.
            ''' </summary>
            Public Const Auto_Email_SMTP_Enabled As String = "4415242A-BBBB-4398-9230-045D3CE5A820"
            Public Const Sender_Email_Address As String = "4415242A-BBBB-4398-9230-045D3CE5A821"
            Public Const SMTP_Server As String = "4415242A-BBBB-4398-9230-045D3CE5A822"
            Public Const SMTP_Server_Username As String = "4415242A-BBBB-4398-9230-045D3CE5A823"
            Public Const SMTP_Server_Password As String = "4415242A-BBBB-4398-9230-045D3CE5A824"
            Public Const SMTP_Server_Domain As String = "4415242A-BBBB-4398-9230-045D3CE5A825"
            Public Const Use_SSL_Connection As String = "4415242A-BBBB-4398-9230-045D3CE5A826"
            Public Const Port_Number As String = "4415242A-BBBB-4398-9230-045D3CE5A827"
            Public Const Authentication As String = "4415242A-BBBB-4398-9230-045D3CE5A828"
        End Class
        Public Class MAPI
            Public Const Auto_Email_MAPI_Enabled As String = "4415242A-BBBB-4398-9230-045D3CE5A829"
        End Class
        Public Class StateDataTransfer
            ''' <summary>
            ''' Written in lower case and numbered …a816, outside the …A820–…A829 run of the other
            ''' email keys. Comparing it against an upper-case form needs a case-insensitive
            ''' compare.
            ''' </summary>
            Public Const Destination_Email_Address As String = "4415242a-bbbb-4398-9230-045d3ce5a816"
        End Class
    End Class

    ''' <summary>
    ''' Colours as "#RRGGBB" hexadecimal strings. One is written in lower case and one in upper
    ''' case, and hex digits read the same in either case.
    ''' </summary>
    Public Class HiTrackColors
        Public Const ButtonAlertColor As String = "#ff6460"
        Public Const ButtonColor As String = "#F2E6D3"
    End Class

End Namespace
