''' <summary>
''' Fixed error texts for report generation and for saving user-defined reports.
''' </summary>
Public Class ReportErrorMessages


    'error display messages
    Private Const REPORT_GENERATION_FAILED As String = "An error occured during report generation.The exact cause of error is shown below:" + vbLf + vbLf
    ''' <summary>
    ''' Applies when every hearing-loss option is unchecked.
    ''' </summary>
    Public Const HEARING_LOSS_OPTION_UNCHECKED As String = "To Generate CDC Report, you need to have at least one hearing loss option checked."

    'user defined report error messages
    Public Const REPORT_NAME_EMPTY As String = "You cannot save the report without a valid name." + vbLf + vbLf + " Please enter a valid name."
    ''' <summary>
    ''' Directs the user to the Report List to see names already taken.
    ''' </summary>
    Public Const REPORT_NAME_EXISTS As String = "A report with this name already exists." + vbLf + vbLf + " Please specify a different report name.For a list of all available reports,go to Report List and select User Defined Reports."
    Public Const REPORT_NAME_INVALID As String = "Report name is invalid. It consists of one or more special characters that cannot be used in a report name." + vbLf + " Please rename the report"


End Class
