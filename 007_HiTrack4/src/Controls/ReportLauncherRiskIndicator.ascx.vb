Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

Namespace Controls
''' <summary>
''' Criteria and generation of the risk indicator report: the shared conditions and, optionally,
''' the risk indicators a baby must have.
''' </summary>
Public Class ReportLauncherRiskIndicator
    Inherits ReportLauncherBase

    Protected Overrides Function CreateReport() As IReport
        ' RunReport casts Report to RiskIndicatorReport, so this must return that type.
        Return New RiskIndicatorReport(Common.ConnectionString)
    End Function

    Protected Overrides Sub SetupSpecific(ByVal ddl As DataSet)
        ' The indicator items use the id column as their value. That value is embedded as quoted
        ' text in SpecificConditionWhereClause.
        If ddl.Tables.Contains("risk_indicator") Then FillList(cblRisks, ddl.Tables("risk_indicator"), "label", "id")
    End Sub

    Protected Overrides Function ValidateSpecific() As String
        ' Index 1 of rdoRisks is the choice that limits babies to ticked indicators. Only that
        ' choice requires at least one tick.
        If rdoRisks.SelectedIndex = 1 AndAlso CheckedText(cblRisks) = String.Empty Then Return "You must select at least one risk indicator!"
        Return String.Empty
    End Function

    ''' <summary>Babies with any of the ticked risk indicators, when "Include only" is chosen.</summary>
    Protected Overrides Function SpecificConditionWhereClause() As String
        ' Any other choice adds no risk condition.
        If rdoRisks.SelectedIndex <> 1 Then Return String.Empty
        Dim parts As New List(Of String)
        For Each item As ListItem In cblRisks.Items
            ' Single quotes in the value are doubled so it stays inside the SQL literal. Each
            ' ticked indicator adds one funcCheckBabySpecRisk test.
            If item.Selected Then parts.Add("dbo.funcCheckBabySpecRisk(vwBabyFullForFacility.id, '" & item.Value.Replace("'", "''") & "') = 'Y'")
        Next
        ' With none or all ticked, no condition is added. For example, ticking 2 of 5 gives "(…
        ' 'a') = 'Y' or … 'b') = 'Y')". Ticking all 5 gives an empty string, so babies are not
        ' filtered by risk at all.
        If parts.Count = 0 OrElse parts.Count = cblRisks.Items.Count Then Return String.Empty
        Return "(" & String.Join(" or ", parts.ToArray) & ")"
    End Function

    Public Overrides Sub SpecificConditionCriteria(ByVal ds As DataSet)
        ' The criteria row appears whenever index 1 is chosen, even if every indicator was ticked
        ' and the where clause added nothing.
        If rdoRisks.SelectedIndex = 1 Then ReportCommon.InsertIntoReportCriteria(ds, "Risk Indicators", CheckedText(cblRisks))
    End Sub

    Protected Overrides Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)
        Dim rpt As RiskIndicatorReport = CType(Report, RiskIndicatorReport)
        ' This report uses Run rather than winRun, with a fixed "Y" argument in fourth place.
        Dim ds As DataSet = rpt.Run(whereClause(), ReportGeneralCondition1.getContactInfo, ReportGeneralCondition1.getMethodDesc, "Y", sortBy, sc.Facility.Name, sortByName, criteria(), advCriteria())
        If Not rpt.ResultsPresentInReportData Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Exit Sub
        End If
        ' This call passes Nothing as the third argument and names the contact section
        ' "Section13".
        ShowCrystal(New HiTrack_4_Reports.RiskIndicators, ds, Nothing, "Section13")
    End Sub
End Class
End Namespace
