Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the early intervention report: the shared conditions and the service
''' types and enrollment statuses to include. The report has no layout, so it opens in the data set
''' printer.
''' </summary>
Public Class ReportLauncherEarlyIntervention
    Inherits ReportLauncherBase

    Protected Overrides Function CreateReport() As IReport
        Return New EarlyInterventionReport(Common.ConnectionString)
    End Function

    ''' <summary>
    ''' Both lists take their values from the code column. Checked and CheckedInClause parse those
    ''' values as Guids, so a value that is not a Guid raises an exception, which btnReport_Click
    ''' shows as a popup.
    ''' </summary>
    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        Dim codes As New HiTrack_4.BusinessLayer.CodeTable(Common.ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        FillList(cblServiceType, codes.getCodeTableList("Service_Type").Tables(0), "description", "code")
        FillList(cblEIStatus, codes.getCodeTableList("Enrollment_Status").Tables(0), "description", "code")
    End Sub

    ''' <summary>
    ''' Returns an empty array when nothing is ticked.
    ''' </summary>
    Private Shared Function Checked(ByVal list As CheckBoxList) As Guid()
        Dim ids As New List(Of Guid)
        For Each item As ListItem In list.Items
            If item.Selected Then ids.Add(New Guid(item.Value))
        Next
        Return ids.ToArray
    End Function

    Protected Overrides Function SpecificConditionWhereClause() As String
        Dim rpt As EarlyInterventionReport = CType(Report, EarlyInterventionReport)
        ' The status clause is requested only when a status is ticked. JoinConditions drops empty
        ' parts, so with no statuses ticked only the service type clause remains.
        Dim statuses() As Guid = Checked(cblEIStatus)
        ' Without chosen service types the report keeps every baby with an enrollment entry.
        Return JoinConditions(rpt.ServiceTypeWhereClause(Checked(cblServiceType)), IIf(statuses.Length > 0, rpt.StatusWhereClause(statuses), String.Empty))
    End Function

    Public Overrides Sub SpecificConditionCriteria(ByVal ds As DataSet)
        ' Each list adds its row only when something is ticked. For example, ticking "A" and "B"
        ' gives the row Service Types = "A, B".
        If CheckedText(cblServiceType) <> String.Empty Then ReportCommon.InsertIntoReportCriteria(ds, "Service Types", CheckedText(cblServiceType))
        If CheckedText(cblEIStatus) <> String.Empty Then ReportCommon.InsertIntoReportCriteria(ds, "Enrollment Status", CheckedText(cblEIStatus))
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As EarlyInterventionReport = CType(Report, EarlyInterventionReport)
        ' The enrollment clause goes in as its own argument. The same service and status
        ' conditions also reach whereClause through SpecificConditionWhereClause.
        Dim ds As DataSet = rpt.winRun(whereClause(), rpt.EnrollmentWhereClause(Checked(cblServiceType), Checked(cblEIStatus)), ReportGeneralCondition1.getContactInfo, sc.Facility.Id, _
            ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No data retrieved with the current search criteria. Please try changing your criteria.")
            Exit Sub
        End If
        ' With no g_or_f table, MainTable gives the first table that is not criteria or header.
        ' With one, it merges every other table into one, each row tagged in a leading Figures
        ' column.
        ShowTable(MainTable(ds))
    End Sub
End Class
End Namespace
