' Integer codes for the sections of the CDC report, all fixed compile-time constants. Names ending
' in START or END mark where a numbered block of sections begins or stops, and the others name a
' single section.
Namespace StaticData
Public Class CDCReportSection
    Public Const NOT_PASS_SECTION As Integer = 4

    Public Const NO_LOSS_REPORT_SECTION_START As Integer = 30

    Public Const NO_LOSS_SUBCOUNT_SECTION_START As Integer = 35
    Public Const YES_LOSS_REPORT_SECTION_START As Integer = 40
    Public Const YES_LOSS_SUBCOUNT_REPORT_SECTION_START As Integer = 45

    Public Const DX_NO_REPORT_SECTION_START As Integer = 50

    Public Const EIREF_REPORT_SECTION As Integer = 99
    Public Const EINOTREF_REPORT_SECTION As Integer = 101
    ''' <summary>
    ''' EIREF_REPORT_SECTION_END (104) sits above EIREF_REPORT_SECTION (99) and
    ''' EINOTREF_REPORT_SECTION (101), so those two fall inside the span it bounds.
    ''' </summary>
    Public Const EIREF_REPORT_SECTION_END As Integer = 104
    Public Const EI_IFSP_REPORT_SECTION_START As Integer = 206
    Public Const EI_RECEIVING_SECTION_START As Integer = 210
    ''' <summary>
    ''' EI_RECEIVING_LATE (212) and EI_RECEIVING_LATE_REFUSED (213) follow
    ''' EI_RECEIVING_SECTION_START (210), so numbers between two START values can hold further
    ''' sections of a block.
    ''' </summary>
    Public Const EI_RECEIVING_LATE As Integer = 212
    Public Const EI_RECEIVING_LATE_REFUSED As Integer = 213

    Public Const EI_MONITORINGONLY_SECTION As Integer = 220

    Public Const EI_NONPC_REPORT_SECTION_START As Integer = 225

    Public Const EI_NO_REPORT_SECTION_START As Integer = 400

    Public Const HLPASS_REPORT_SECTION_START As Integer = 500

    Public Const EIPASS_REPORT_SECTION_START As Integer = 600

    Public Const EINODX_REPORT_SECTION_START As Integer = 650
End Class
End Namespace
