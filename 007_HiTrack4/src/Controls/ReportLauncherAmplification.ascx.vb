Imports HiTrack_4_Reports

Namespace Controls
''' <summary>Criteria and generation of the amplification report.</summary>
Public Class ReportLauncherAmplification
    Inherits ReportLauncherBase

    ''' <summary>
    ''' The base Page_Load calls this once, on the first load only. It sets the object up for the
    ''' facility and keeps it in Session("Report"), which RunReport casts back to
    ''' AmplificationReport.
    ''' </summary>
    Protected Overrides Function CreateReport() As IReport
        Return New AmplificationReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As AmplificationReport = CType(Report, AmplificationReport)
        Dim ds As DataSet = rpt.winRun(whereClause(), ReportGeneralCondition1.getContactInfo, sc.Facility.Id, ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Exit Sub
        End If
        ' ShowCrystal suppresses ContactInfoSection unless the general conditions return "Y" for
        ' contact info.
        ShowCrystal(New Amplification, ds, "ContactInfoSection")
    End Sub
End Class
End Namespace
