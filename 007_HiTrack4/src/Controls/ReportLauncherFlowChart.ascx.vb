Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the summary reports chosen in the general conditions: the flow chart
''' (shown as its own page), the hospital, quarterly, technology and milestones summaries (shown in
''' the data set printer).
''' </summary>
Public Class ReportLauncherFlowChart
    Inherits ReportLauncherBase

    ''' <summary>
    ''' Only the flow chart report is created and kept in the session. The other summaries are built
    ''' on each run through Prepared.
    ''' </summary>
    Protected Overrides Function CreateReport() As IReport
        Return New FlowChartReport(Common.ConnectionString)
    End Function

    ''' <summary>Preselects the summary chosen in the report list.</summary>
    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' A missing session value becomes 0 through CInt before the cast to SUMMARY_TYPE.
        ReportGeneralCondition1.SelectSummaryReport = CType(CInt(Session("SelectedReportType")), ReportGeneralCondition.SUMMARY_TYPE)
    End Sub

    ''' <summary>
    ''' Gives a newly built summary the same facility, user and doctors setup that the base
    ''' Page_Load gives the session report. It returns the object so that building and setup fit in
    ''' one expression.
    ''' </summary>
    Private Function Prepared(ByVal rpt As IReport) As IReport
        rpt.SetUpCriteria(sc.Facility.Id, sc.User.Id, sc.Facility.FacilityDoctors)
        Return rpt
    End Function

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        ' Computed once and shared by every branch, so the conditions are read and the facility
        ' setting is looked up only once per run.
        Dim where As String = whereClause()
        Dim contact As String = ReportGeneralCondition1.getContactInfo
        Dim method As Boolean = ReportGeneralCondition1.getMethodDesc
        ' The control's option passes through an Integer into the library's GROUP_BY_OPTION, so
        ' both enums must use the same numbers for the same groupings.
        Dim group_by As HiTrack_4_Reports.GROUP_BY_OPTION = CType(CInt(ReportGeneralCondition1.SelectedGroupByOption), HiTrack_4_Reports.GROUP_BY_OPTION)
        Dim name As String = sc.Facility.Name
        Dim ds As DataSet
        Dim results As Boolean
        Select Case ReportGeneralCondition1.SelectedSummaryReportType
            Case ReportGeneralCondition.SUMMARY_TYPE.HOSPITAL_SUMMARY
                Dim hospital As HospitalSummary = CType(Prepared(New HospitalSummary(Common.ConnectionString)), HospitalSummary)
                hospital.GroupBy = group_by
                hospital.GroupID = sc.Facility.Id
                ' "N" and the empty strings sit in the same positions in the hospital, technology
                ' and flow chart Run calls. No branch uses sortBy or sortByName.
                ds = hospital.Run(where, contact, method, "N", String.Empty, name, String.Empty, criteria(), advCriteria())
                results = hospital.ResultsPresentInReportData
            Case ReportGeneralCondition.SUMMARY_TYPE.QUARTERLY_REPORT
                Dim quarterly As QuarterlyHospitalReport = CType(Prepared(New QuarterlyHospitalReport(Common.ConnectionString)), QuarterlyHospitalReport)
                ' The quarterly report takes its start date and grouping as arguments instead of
                ' through the GroupBy and GroupID properties.
                ds = quarterly.Generate(where, ReportGeneralCondition1.StartDate, group_by, sc.Facility.Id, criteria(), advCriteria())
                results = quarterly.ResultsPresentInReportData
            Case ReportGeneralCondition.SUMMARY_TYPE.TECHNOLOGY_REPORT
                Dim tech As TechSummary = CType(Prepared(New TechSummary(Common.ConnectionString)), TechSummary)
                tech.GroupBy = group_by
                tech.GroupID = sc.Facility.Id
                ds = tech.Run(where, contact, method, "N", String.Empty, name, String.Empty, criteria(), advCriteria())
                results = tech.ResultsPresentInReportData
            Case ReportGeneralCondition.SUMMARY_TYPE.MILESTONES_REPORT
                Dim milestones As MilestonesSummary = CType(Prepared(New MilestonesSummary(Common.ConnectionString)), MilestonesSummary)
                milestones.GroupBy = group_by
                Dim screened_by_months, loss_id_by_months, enrolled_by_months As Integer
                ' The three month limits come back through ByRef arguments and are narrowed to
                ' Short for Run. A value outside the Short range throws OverflowException, which
                ' btnReport_Click shows as a popup.
                sc.Facility.LoadMilestoneNumbers(screened_by_months, loss_id_by_months, enrolled_by_months, sc.User.Id)
                ds = milestones.Run(sc.Facility.Id, name, where, CShort(screened_by_months), CShort(loss_id_by_months), CShort(enrolled_by_months), criteria(), advCriteria())
                results = milestones.ResultsPresentInReportData
            Case Else
                ' Any other summary type, including the flow chart, uses the report kept in the
                ' session.
                Dim flow As FlowChartReport = CType(Report, FlowChartReport)
                flow.GroupBy = group_by
                flow.GroupID = sc.Facility.Id
                ds = flow.Run(where, contact, method, "N", String.Empty, name, String.Empty, criteria(), advCriteria())
                If Not flow.ResultsPresentInReportData Then
                    Common.PopupMessage(Response, "No data retrieved with the current search criteria. Please try changing your criteria.")
                    Exit Sub
                End If
                ' The flow chart page draws the chart from this data set.
                Session("dsFlowChart") = ds
                Common.PopupWindow(Response, "openPage.aspx", String.Empty, String.Empty, True)
                ' Leaving here skips the shared results check and the data set printer below.
                Exit Sub
        End Select
        ' Each earlier branch sets results from its own report.
        If Not results Then
            Common.PopupMessage(Response, "No data retrieved with the current search criteria. Please try changing your criteria.")
            Exit Sub
        End If
        ShowTable(MainTable(ds))
    End Sub
End Class
End Namespace
