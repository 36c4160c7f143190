Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the physician report: the shared conditions, the facility's primary
''' care physicians to include ("[Unspecified]" for babies without one) and the statuses.
''' </summary>
Public Class ReportLauncherPhysician
    Inherits ReportLauncherBase

    Protected Overrides Function CreateReport() As IReport
        Return New PhysicianReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' The list is cleared first so a second setup does not duplicate entries. "[Unspecified]"
        ' goes first, with Guid.Empty as its value.
        cblDoctors.Items.Clear()
        cblDoctors.Items.Add(New ListItem("[Unspecified]", Guid.Empty.ToString))
        ' Doctors come only from the first table of FacilityDoctors. With no data set or no
        ' tables, only "[Unspecified]" is offered.
        If sc.Facility.FacilityDoctors IsNot Nothing AndAlso sc.Facility.FacilityDoctors.Tables.Count > 0 Then
            For Each r As DataRow In sc.Facility.FacilityDoctors.Tables(0).Rows
                cblDoctors.Items.Add(New ListItem(r("FullName").ToString, r("id").ToString))
            Next
        End If
        ' Every physician, including "[Unspecified]", starts out ticked, so by default the report
        ' is not narrowed by physician.
        For Each item As ListItem In cblDoctors.Items
            item.Selected = True
        Next
        If ddl.Tables.Contains("status") Then FillList(cblStatus, ddl.Tables("status"), "label", "code")
    End Sub

    Protected Overrides Function ValidateSpecific() As String
        ' The physician check comes first, so a status problem is reported only once at least one
        ' physician is ticked.
        If CheckedText(cblDoctors) = String.Empty Then Return "Please select at least one physician."
        Return StatusProblem(rdoStatus, cblStatus)
    End Function

    Protected Overrides Function SpecificConditionWhereClause() As String
        ' JoinConditions combines the Physician_id IN clause built from the ticked doctors with
        ' the status clause.
        Return JoinConditions(CheckedInClause(cblDoctors, "Physician_id"), StatusWhereClause(rdoStatus, cblStatus))
    End Function

    Public Overrides Sub SpecificConditionCriteria(ByVal ds As DataSet)
        ' The physicians row depends on the same IN clause the where clause uses, so the criteria
        ' name physicians only when that clause actually filters.
        If CheckedInClause(cblDoctors, "Physician_id") <> String.Empty Then ReportCommon.InsertIntoReportCriteria(ds, "Physicians", CheckedText(cblDoctors))
        StatusCriteria(ds, rdoStatus, cblStatus)
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As PhysicianReport = CType(Report, PhysicianReport)
        ' The physician and status conditions reach the query only through whereClause().
        Dim ds As DataSet = rpt.winRun(whereClause(), ReportGeneralCondition1.getContactInfo, ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Exit Sub
        End If
        ShowCrystal(New Physician, ds, "Section6")
    End Sub
End Class
End Namespace
