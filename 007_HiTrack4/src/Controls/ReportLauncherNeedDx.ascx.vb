Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the report of babies who need a diagnostic evaluation: the shared
''' conditions, the recommended action types to list, and whether notes are included.
''' </summary>
Public Class ReportLauncherNeedDx
    Inherits ReportLauncherBase

    ''' <summary>
    ''' RunReport casts Report to NeedDxReport, so this must keep creating that type or the cast
    ''' there fails.
    ''' </summary>
    Protected Overrides Function CreateReport() As IReport
        Return New NeedDxReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' The list is filled only when the lookup set has an action_type table. Item values come
        ' from the code column, and SelectedActionTypes later parses each one as a Guid.
        If ddl.Tables.Contains("action_type") Then FillList(cblActionType, ddl.Tables("action_type"), "description", "code")
    End Sub

    ''' <summary>
    ''' Each ticked item's value goes through New Guid, which throws on text that is not a Guid.
    ''' With nothing ticked the array is empty.
    ''' </summary>
    Private Function SelectedActionTypes() As Guid()
        Dim ids As New List(Of Guid)
        For Each item As ListItem In cblActionType.Items
            If item.Selected Then ids.Add(New Guid(item.Value))
        Next
        Return ids.ToArray
    End Function

    Public Overrides Sub SpecificConditionCriteria(ByVal ds As DataSet)
        ' A "Recommended Actions" criteria row is added only when at least one action type is
        ' ticked.
        If CheckedText(cblActionType) <> String.Empty Then ReportCommon.InsertIntoReportCriteria(ds, "Recommended Actions", CheckedText(cblActionType))
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As NeedDxReport = CType(Report, NeedDxReport)
        Dim action As String = rpt.ActionWhereClause(SelectedActionTypes())
        ' The fragment is appended after an always-true condition so it forms a complete WHERE
        ' clause. An empty fragment is passed on unchanged.
        If action <> String.Empty Then action = " WHERE 1=1 " & action
        ' The notes choice travels as the text "Y" or "N", not as a Boolean.
        Dim ds As DataSet = rpt.winRun(whereClause(), action, ReportGeneralCondition1.getContactInfo, IIf(cbIncludeNotes.Checked, "Y", "N"), _
            ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria(), cbDefaultCriteria.Checked, sc.Facility.Id)
        ' With no rows, the user gets a popup and no layout is shown.
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No data retrieved with the current search criteria. Please try changing your criteria.")
            Exit Sub
        End If
        Dim layout As New NeedDx
        ' The notes section is suppressed whenever notes were left out, which keeps the layout in
        ' step with the "N" flag sent to winRun.
        layout.NotesSection.SectionFormat.EnableSuppress = Not cbIncludeNotes.Checked
        ShowCrystal(layout, ds, "ContactInfoSection")
    End Sub
End Class
End Namespace
