Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the InpatientScreening report: the shared conditions plus a choice of
''' classifications (statuses) to include.
''' </summary>
Public Class ReportLauncherInp
    Inherits ReportLauncherBase

    Protected Overrides Function CreateReport() As IReport
        Return New InpatientScreeningReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' Without a status table, cblStatus is left as it is.
        If ddl.Tables.Contains("status") Then FillList(cblStatus, ddl.Tables("status"), "label", "code")
    End Sub

    ''' <summary>
    ''' With "Include only" chosen (index 1) and no status ticked, btnReport_Click shows the message
    ''' and does not run the report.
    ''' </summary>
    Protected Overrides Function ValidateSpecific() As String
        Return StatusProblem(rdoStatus, cblStatus)
    End Function

    Protected Overrides Function SpecificConditionWhereClause() As String
        ' Empty when all or none of the statuses are ticked, because CheckedInClause treats both
        ' cases as no filter.
        Return StatusWhereClause(rdoStatus, cblStatus)
    End Function

    Public Overrides Sub SpecificConditionCriteria(ByVal ds As DataSet)
        StatusCriteria(ds, rdoStatus, cblStatus)
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As InpatientScreeningReport = CType(Report, InpatientScreeningReport)
        ' Unlike the amplification report, this winRun takes no facility id. The facility limit
        ' comes only through whereClause.
        Dim ds As DataSet = rpt.winRun(whereClause(), ReportGeneralCondition1.getContactInfo, ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Exit Sub
        End If
        ' ShowCrystal treats Section6 as the contact section and suppresses it unless contact info
        ' is "Y".
        ShowCrystal(New InpScreening, ds, "Section6")
    End Sub
End Class
End Namespace
