' Fixed message and explanation strings for the reports. It holds three common messages, for no
' results, for overly complex criteria and for an unexpected error, and one paragraph per report
' for that report's explanation section. Each is a Const, so its value is copied into calling code
' when that code is compiled. A changed text therefore reaches another assembly only when that
' assembly is rebuilt.
Namespace StaticData
Public Class ReportExplanationText
    Public Const CommonNoResults As String = "No data retrieved with the current search criteria. Please try changing your criteria."
    ''' <summary>
    ''' VB string literals have no escape sequences, so the \n here is stored as a backslash
    ''' followed by n, and a line break appears only if the code that shows the text converts it.
    ''' </summary>
    Public Const CommonTooComplex As String = "The criteria you have selected is too complex.\nPlease try simplifying your criteria."
    ''' <summary>
    ''' The text ends with a Details label and the literal \n, so it reads completely only when
    ''' error detail text is appended after it.
    ''' </summary>
    Public Const CommonErrorOccurred As String = "An unexpected error occurred when generating the report.\n\nDetails:\n"

    Public Const CDC As String = "If you need more information about setting criteria for the CDC report, please check the HI*TRACK 4 manual, or contact the HI*TRACK Help Desk."
    ''' <summary>
    ''' Callers must use the name as spelled, Duplciate_Med_ID, so renaming it means updating every
    ''' use.
    ''' </summary>
    Public Const Duplciate_Med_ID As String = "This report includes infants with duplicate Medical ID numbers in the system."
    Public Const Probable_Duplicate As String = "This report includes infants who share the same last name and date of birth.  Birth order is included to help you distinguish records for twins and multiple births."
    Public Const Custom_Duplicate As String = "This report allows users to build a duplicate list based on a variety of field combinations."
    ''' <summary>
    ''' Single quotes and sequences such as '- &gt;' need no escaping inside a VB string and are
    ''' kept in the displayed text exactly as written.
    ''' </summary>
    Public Const Flow_Chart As String = "The Flow Chart lets screening program coordinators see the 'flow' of babies through a Two Stage screening protocol.  Two Stage protocols are designed to screen the baby with cheap and efficient technology (OAE) before the baby leaves the hospital (Inpatient, IP).  If the baby is not screened or refers for more screening then the hospital makes appointments to have the mom and baby come back for Outpatient (OP) screening with a more advanced technology. There are three main sections to this report: Inpatient, Outpatient and Hearing Status (Evaluation).  The Total # of infants at the top of the chart indicates how many infants are represented by this hospital.  Facilities can be grouped as Birth Facilities or IP Screening Facilities.  The OP section accounts for all infants who 'Referred', whose IP results were Inconclusive or who were 'Not Screened' during IP.  The OP results are divided vertically into two sections representing these general categories.   'Atypical - > Dx' represents infants who have an evaluation in process or a confirmed loss (including Risk Monitoring) although they (1) Passed either IP or OP, (2) were not screened at IP or OP.  For the Hearing Status section the Total Rec. for Evaluation includes infants who Referred OP, were marked as No OP -> Dx and babies who were atypically referred for Dx. Note: Hospitals giving Dx Recommendations of 'Monitor Risks' to Pass infants may see higher than expected numbers in the 'Atypical - > Dx' classification."
    ''' <summary>
    ''' The value ends with trailing spaces, which are part of the stored string.
    ''' </summary>
    Public Const Hospital_Summary As String = "This report lets screening program coordinators see the 'flow' of kids through a Two Stage screening protocol and functions in a similar manner to the Flow Chart.  On this report each row of numbers and percentages represents a facility grouped as either a Birthing or Screening location followed by an 'All Facilities' total at the end of the report.  "
    Public Const IP_Screening As String = "This report lists infants known to the current Facility or Facility Group."
    Public Const OP_Screening As String = "This report lists infants known to the current Facility or Facility Group with Outpatient screening results."
    ''' <summary>
    ''' The bracketed names give the order of the three milestone ages as they are described to the
    ''' reader. The text only describes that layout and does not set it.
    ''' </summary>
    Public Const Hearing_Status As String = "This report may include babies with a Confirmed Loss, Confirmed Normal Hearing or Suspected Loss, depending on your selection criteria options.  Also, this report includes the Milestone and Early Intervention enrollment if it is entered.  Milestone ages are the baby's age in months for [Screening]/[Identification of Loss]/[Enrollment] respectively.  An exclamation mark (!) is noted for ages that have exceeded the target milestone."
    Public Const Quarterly As String = "This report lists screening and evaluation statistics by quarter for hospitals."
    Public Const Needing_OP As String = "This report includes babies with the following classifications: 'Inpatient Referred', 'Missed Inpatient Screening', 'Inconclusive Inpatient Results', 'Refused Inpatient Screening', 'Transferred Out before/during Inpatient Screening', 'Outpatient Inconclusive Results', 'Need to Locate for Outpatient Screening', 'Scheduled for Outpatient Screening', 'No Outpatient Information'."
    Public Const Needing_Eval As String = "This report includes babies with the following classifications:  'Evaluation in Process', 'Confirmed Loss after Evaluation', 'Risk Monitoring', 'Outpatient Referred', or 'No OP - > Evaluation'.  The babies are grouped by facility and the type of Action recommended.  A baby will show up for each Recommendation that is not completed."
    Public Const Screener_Profile As String = "This report shows screening outcome rates broken down by screening Facility, Screener and then the stage of screening.  Audiologists are included as Screeners on this report as well as other screens in HITRACK.  All results are counted unless filtered by technology type."
    Public Const Milestone_Summary As String = "This report provides a comprehensive view of Milestone timeliness.  Each Milestone, 'Screening', 'Hearing Evaluation' and 'Early Intervention Enrollment' is broken down into 'Met', 'Late', 'Overdue' and 'Due soon' categories with counts and percents.  Deceased, Refused and Transferred infants are excluded from the Milestone counts."
    ''' <summary>
    ''' TechSummary.SetExplanationText sets identical wording from its own literal rather than from
    ''' this constant, so an edit here does not change that report's text.
    ''' </summary>
    Public Const Technology_Summary As String = "This report shows summary information for OAE and A-ABR screening.  Each count represents a -head- screening outcome at a given stage of screening.  For example, if the Most Conclusive Ear results are both OAE then the baby is counted in the OAE column.  If the Most Conclusive Ear results are both A-ABR then the baby is counted in the A-ABR column.  Babies who have a Most Conclusive Ear result with one technology and a different technology on the other ear are counted under Mixed.  The first Totals column shows the number of infants for the facility for Inpatient and Outpatient with the number of infants not screened at each stage is listed in curly braces.  Another noteworthy count on this report is the {Non-Pass OAE} count under the A-ABR column.  This number shows the number of babies with A-ABR Most Conclusive Results that also did not pass screening with OAE."
    Public Const Physician As String = "This report lists babies by their Primary Care Provider.  The list for each Physician or Physician Group starts on a new page."
    Public Const Risk_Indicators As String = "This report includes infants that are marked as 'Yes' for any Risk Indicator."
    ''' <summary>
    ''' Each doubled quote inside a VB string yields one quote character, so the stored text shows
    ''' "could not test" and "invalid" wrapped in ordinary quote marks.
    ''' </summary>
    Public Const Inconclusive_Explained As String = "Inconclusive = infants for whom one or both ears were coded as ""could not test"" or ""invalid"" are counted as having inconclusive results unless one ear referred (in which case they are considerred ""referred"").  Infants with entries for only one ear as Pass are also considered inconclusive."
    Public Const Early_Int As String = "This report lists babies who have Early Intervention entries filtered by either status or service type.  Deceased babies are not included in this report."
    Public Const Amplification As String = "This report lists babies who have Amplification entries and provides calculations for the JCIH 2007 Benchmark for Amplification.  Deceased babies are not included in this report."
    Public Const LabTesting As String = "This report lists babies who have lab testing results recorded and provides lab related notice history."
End Class
End Namespace
