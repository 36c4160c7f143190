Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.Configuration
Imports HiTrack_4_Reports
Imports CrystalDecisions.CrystalReports.Engine

Namespace Controls
''' <summary>
''' What the report launcher controls share, as ReportLauncherHearing1 does it for one report: the
''' general and extra conditions, the sort order, the where clause and criteria tables built from
''' them, and the output (a PDF of a Crystal report, or the data set printer for the reports that
''' have no layout). Each launcher makes its report object and runs it.
''' </summary>
Public MustInherit Class ReportLauncherBase
    Inherits System.Web.UI.UserControl

    Protected WithEvents hidReport As HtmlInputHidden
    Protected WithEvents btnReport As Button
    Protected WithEvents hidConditionChange As HtmlInputHidden
    Protected WithEvents btnConditionChange As Button
    Protected WithEvents btnCancel As Button
    Protected WithEvents ddlSortBy As DropDownList
    Protected WithEvents ReportGeneralCondition1 As ReportGeneralCondition
    Protected WithEvents ReportExtraConditionGrid1 As ReportExtraConditionGrid
    Protected sc As SessionContext

    ''' <summary>The report object of this launcher, set up for the current facility.</summary>
    Protected MustOverride Function CreateReport() As IReport

    ''' <summary>Runs the report with the chosen sort order and shows the result.</summary>
    Protected MustOverride Sub RunReport(ByVal sortBy As String, ByVal sortByName As String)

    ''' <summary>Fills the launcher's own choices from the report's lists.</summary>
    Protected Overridable Sub SetupSpecific(ByVal ddl As DataSet)
    End Sub

    ''' <summary>Why the launcher's own choices cannot run the report, or an empty string.</summary>
    Protected Overridable Function ValidateSpecific() As String
        Return String.Empty
    End Function

    Protected Overridable Function SpecificConditionWhereClause() As String
        Return String.Empty
    End Function

    Public Overridable Sub SpecificConditionCriteria(ByVal ds As DataSet)
    End Sub

    Protected ReadOnly Property Report() As IReport
        Get
            Return CType(Session("Report"), IReport)
        End Get
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=Report", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=Report", True)
        End If
        If IsPostBack Then Exit Sub
        ' Setting either hidden field from client script posts back as if its button were clicked.
        hidReport.Attributes.Add("onchange", Page.ClientScript.GetPostBackEventReference(btnReport, String.Empty))
        hidConditionChange.Attributes.Add("onchange", Page.ClientScript.GetPostBackEventReference(btnConditionChange, String.Empty))

        If Common.IsInSession(Session, "Report") Then Session.Remove("Report")
        Dim rpt As IReport = CreateReport()
        rpt.SetUpCriteria(sc.Facility.Id, sc.User.Id, sc.Facility.FacilityDoctors)
        Session("Report") = rpt
        Dim ds As DataSet = rpt.getReportDDL()
        ddlSortBy.Items.Clear()
        If ds.Tables.Contains("sortBy") Then
            For Each r As DataRow In ds.Tables("sortBy").Rows
                ddlSortBy.Items.Add(New ListItem(r("name").ToString, r("value").ToString))
            Next
        End If
        ' The blank entry stays last: it means the default order.
        ddlSortBy.Items.Add(String.Empty)
        ddlSortBy.SelectedIndex = ddlSortBy.Items.Count - 1
        Session("DSReportDDL") = ds
        SetupSpecific(ds)
    End Sub

    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            Dim problem As String = ValidateSpecific()
            If problem <> String.Empty Then
                Common.PopupMessage(Response, problem)
                Exit Sub
            End If
            Dim sortBy As String = String.Empty
            Dim sortByName As String = "Child's Name"
            If ddlSortBy.SelectedIndex >= 0 AndAlso ddlSortBy.SelectedIndex <> ddlSortBy.Items.Count - 1 Then
                sortBy = ddlSortBy.SelectedItem.Value
                sortByName = ddlSortBy.SelectedItem.Text
            End If
            RunReport(sortBy, sortByName)
        Catch qt As HiTrack_4_Reports.Exceptions.QueryTooComplex
            Common.PopupMessage(Response, "The criteria you have selected is too complex.\nPlease try simplifying your criteria.")
        Catch ex As Exception
            Common.PopupMessage(Response, ex.Message)
        Finally
            ' The client closes its progress bar on this cookie.
            Response.Cookies.Add(New HttpCookie("CloseProgressBar", "true"))
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ReportExtraConditionGrid1.CleanupConditionSessions()
        Response.Redirect("ReportList.aspx", False)
    End Sub

    Private Sub btnConditionChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConditionChange.Click
        If Not Session("AdvRptCondition") Is Nothing Then
            ReportGeneralCondition1.HandleConditionChanged()
            ReportExtraConditionGrid1.HandleConditionChanged()
        Else
            ReportExtraConditionGrid1.deleteSelectedCondition()
        End If
    End Sub

    ''' <summary>Joins the non-empty parts with AND.</summary>
    Public Shared Function JoinConditions(ByVal ParamArray parts() As String) As String
        Dim result As String = String.Empty
        For Each p As String In parts
            If p Is Nothing OrElse p.Trim = String.Empty Then Continue For
            If result <> String.Empty Then result &= " AND "
            result &= p
        Next
        Return result
    End Function

    ''' <summary>
    ''' The general, launcher and extra conditions, limited to the current facility, with the
    ''' inpatient babies left out unless the facility's setting includes them.
    ''' </summary>
    Public Function whereClause() As String
        Dim clause As String = JoinConditions(ReportGeneralCondition1.GeneralConditionWhereClause, SpecificConditionWhereClause(), _
            ReportExtraConditionGrid1.ExtraConditionWhereClause, "dbo.vwBabyFullForFacility.facility_id = '" & sc.Facility.Id.ToString & "'")
        Dim is_set As Boolean = False
        If sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, is_set) <> "Y" Then
            clause &= HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", sc.Facility.Id)
        End If
        Return clause
    End Function

    Public Function criteria() As DataSet
        Dim rds As New DataSet
        rds.Tables.Add("criteria")
        rds.Tables("criteria").Columns.Add("criteriaName", GetType(System.String))
        rds.Tables("criteria").Columns.Add("criteriaValue", GetType(System.String))
        ReportGeneralCondition1.GeneralConditionCriteria(rds)
        SpecificConditionCriteria(rds)
        Dim is_set As Boolean = False
        If sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, is_set) = "Y" Then
            ReportCommon.InsertIntoReportCriteria(rds, String.Empty, "Babies needing Inpatient screening are included.")
        End If
        Return rds
    End Function

    Public Function advCriteria() As DataSet
        Dim rds As New DataSet
        rds.Tables.Add("advCriteria")
        rds.Tables("advCriteria").Columns.Add("criteriaDesc", GetType(System.String))
        ReportExtraConditionGrid1.ExtraConditionCriteria(rds)
        Return rds
    End Function

    ''' <summary>The values of the ticked items as a SQL "column in (...)" test; empty when all or none are ticked.</summary>
    Public Shared Function CheckedInClause(ByVal list As ListControl, ByVal column As String) As String
        Dim values As New List(Of String)
        For Each item As ListItem In list.Items
            If item.Selected Then values.Add("'" & New Guid(item.Value).ToString & "'")
        Next
        If values.Count = 0 OrElse values.Count = list.Items.Count Then Return String.Empty
        Return column & " in (" & String.Join(",", values.ToArray) & ")"
    End Function

    ''' <summary>The texts of the ticked items, comma separated.</summary>
    Public Shared Function CheckedText(ByVal list As ListControl) As String
        Dim texts As New List(Of String)
        For Each item As ListItem In list.Items
            If item.Selected Then texts.Add(item.Text)
        Next
        Return String.Join(", ", texts.ToArray)
    End Function

    ''' <summary>The babies in the ticked classifications, when "Include only" is chosen.</summary>
    Protected Function StatusWhereClause(ByVal mode As RadioButtonList, ByVal statuses As CheckBoxList) As String
        If mode.SelectedIndex <> 1 Then Return String.Empty
        Dim codes As String = CheckedInClause(statuses, "classf_code")
        If codes = String.Empty Then Return String.Empty
        Return "vwBabyFullForFacility.id in (select baby_id from baby_classification where " & codes & ")"
    End Function

    Protected Function StatusProblem(ByVal mode As RadioButtonList, ByVal statuses As CheckBoxList) As String
        If mode.SelectedIndex = 1 AndAlso CheckedText(statuses) = String.Empty Then Return "You must select at least one status criteria checkbox!"
        Return String.Empty
    End Function

    Protected Sub StatusCriteria(ByVal ds As DataSet, ByVal mode As RadioButtonList, ByVal statuses As CheckBoxList)
        If mode.SelectedIndex = 1 Then ReportCommon.InsertIntoReportCriteria(ds, "Status", CheckedText(statuses))
    End Sub

    Protected Sub FillList(ByVal list As ListControl, ByVal table As DataTable, ByVal text_field As String, ByVal value_field As String)
        list.Items.Clear()
        If table Is Nothing Then Exit Sub
        For Each r As DataRow In table.Rows
            list.Items.Add(New ListItem(r(text_field).ToString, r(value_field).ToString))
        Next
    End Sub

    ''' <summary>True when a report returned no rows in its table (or no table).</summary>
    Protected Function NoData(ByVal ds As DataSet, ByVal table As String) As Boolean
        If ds Is Nothing OrElse Not ds.Tables.Contains(table) OrElse ds.Tables(table).Rows.Count = 0 Then
            Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Renders rpt with ds to a PDF in the temporary reports folder and opens it. The explanation (of
    ''' made, the report that gave ds, when it is not the launcher's own) is shown when asked for;
    ''' contact_section (when named) is shown only when contacts are included.
    ''' </summary>
    Protected Sub ShowCrystal(ByVal rpt As ReportClass, ByVal ds As DataSet, ByVal contact_section As String, Optional ByVal explanation_section As String = "ExplanationSection", Optional ByVal made As IReport = Nothing)
        Try
            Dim version As TextObject = TryCast(rpt.ReportDefinition.Sections(0).ReportObjects("HTVersionInfo"), TextObject)
            If version IsNot Nothing Then version.Text = "HI*TRACK Web 4.5.2"
            Dim explanation As System.Reflection.PropertyInfo = rpt.GetType.GetProperty(explanation_section)
            If explanation IsNot Nothing AndAlso ReportGeneralCondition1.getMethodDesc Then
                Dim section As Section = CType(explanation.GetValue(rpt, Nothing), Section)
                If made Is Nothing Then made = Report
                made.SetExplanationText(section)
            End If
            rpt.SetDataSource(ds)
            rpt.Refresh()
            If contact_section IsNot Nothing Then
                Dim contact As System.Reflection.PropertyInfo = rpt.GetType.GetProperty(contact_section)
                If contact IsNot Nothing Then CType(contact.GetValue(rpt, Nothing), Section).SectionFormat.EnableSuppress = ReportGeneralCondition1.getContactInfo <> "Y"
            End If
            Dim file_name As String = Common.UniqueFilename(Date.Now, "pdf")
            rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, Common.AppendSlash(WebConfigurationManager.AppSettings("TmpReports")) & file_name)
            Common.PopupWindow(Response, Common.AppendSlash(WebConfigurationManager.AppSettings("URLTmpReports")) & file_name, String.Empty, String.Empty, True)
        Finally
            rpt.Dispose()
        End Try
    End Sub

    ''' <summary>The report's own table in ds: the first that is not a criteria or header table; for a
    ''' summary by facility (its g_or_f table lists the facilities) its figure tables in one, each
    ''' row named by its table in a first column, Figures.</summary>
    Public Shared Function MainTable(ByVal ds As DataSet) As DataTable
        Dim figures As DataTable = Nothing
        For Each t As DataTable In ds.Tables
            Select Case t.TableName.ToLower
                Case "criteria", "advcriteria", "header", "g_or_f"
                Case Else
                    If Not ds.Tables.Contains("g_or_f") Then Return t
                    Dim part As DataTable = t.Copy
                    part.Columns.Add("Figures", GetType(String)).SetOrdinal(0)
                    For Each r As DataRow In part.Rows
                        r("Figures") = t.TableName
                    Next
                    If figures Is Nothing Then figures = part Else figures.Merge(part, False, MissingSchemaAction.Add)
            End Select
        Next
        Return figures
    End Function

    ''' <summary>Shows a report that has no layout in the data set printer, with its criteria.</summary>
    Protected Sub ShowTable(ByVal table As DataTable)
        Dim crit As New DataSet
        ReportCommon.winProcessCriteriaAndAdvCriteriaTable(crit, criteria(), advCriteria())
        Session("DataSetPrinterSource") = table
        Session("DataSetPrinterCriteria") = crit.Tables(0)
        Common.PopupWindow(Response, "Popups/DataSetPrinter.aspx", String.Empty, String.Empty, True)
    End Sub
End Class
End Namespace
