Imports HiTrack_4_Reports

Namespace Controls
''' <summary>Criteria and generation of the report of babies who need outpatient screening.</summary>
Public Class ReportLauncherNeedOutp
    Inherits ReportLauncherBase

    Protected Overrides Function CreateReport() As IReport
        ' RunReport casts Report to NeedOutpatientScreeningReport, so the object created here must
        ' be of that type.
        Return New NeedOutpatientScreeningReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As NeedOutpatientScreeningReport = CType(Report, NeedOutpatientScreeningReport)
        ' winRun takes only the shared conditions here; this report has no conditions of its own.
        Dim ds As DataSet = rpt.winRun(whereClause(), ReportGeneralCondition1.getContactInfo, ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        ' When nothing matched, the user sees a popup and the layout is skipped.
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Exit Sub
        End If
        ' The contact-info part of the layout is identified by the section name "Section6".
        ShowCrystal(New NeedOutpScreening, ds, "Section6")
    End Sub
End Class
End Namespace
