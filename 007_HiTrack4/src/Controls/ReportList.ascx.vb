Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4_Reports

Namespace Controls
Partial Public Class ReportList
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Session-held context object, read from Session("sessionContext") each time the control
    ''' initialises.
    ''' </summary>
    Dim sc As SessionContext
    ''' <summary>
    ''' One DataTable per report category, each table becoming one tab and one grid; cached in
    ''' Session("dsReportCompleteList") so postbacks reuse it without another database query.
    ''' </summary>
    Dim dsReportCompleteList As DataSet

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Handles Me.Init, the same event as Page_Init, so the tabs, views and grids are built before
    ''' view state is applied. The grids and views are recreated on every request, which the
    ''' postback events on them need.
    ''' </summary>
    Private Sub Page_PreInit(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        sc = CType(Session("sessionContext"), SessionContext)
        Dim tblCurrentTable As DataTable

        Dim i As Int16
        Dim sTableName As String

        'get report dataset on postback
        If IsPostBack Then
            'retrieve report complete list in case we need it
            dsReportCompleteList = CType(Session("dsReportCompleteList"), DataSet)
        End If
        ' Loaded on the first request, and again on a postback whose session no longer holds it.
        If dsReportCompleteList Is Nothing Then
            ' Runs on the first request, or on a postback after the session copy has been lost.
            dsReportCompleteList = ReportCommon.GetReportCompleteList(Common.ConnectionString)
            ' Custom Duplicates (19) and Lab Testing (20) have launchers in the desktop client only.
            For Each tbl As DataTable In dsReportCompleteList.Tables
                ' Select() returns a separate array of rows, so removing rows from tbl inside this
                ' loop does not disturb the enumeration.
                For Each row As DataRow In tbl.Select()
                    If row("ReportID").ToString = "19" OrElse row("ReportID").ToString = "20" Then tbl.Rows.Remove(row)
                Next
            Next
            ' Storing the filtered DataSet lets later postbacks skip both the query and this
            ' filtering.
            Session("dsReportCompleteList") = dsReportCompleteList
        End If

        'Add the tab buttons for each Report category.  One category per table in the DataSet
        If Not IsPostBack Then
            ' Tabs are added only on the first request; the Menu keeps them across postbacks
            ' through its own state. Each tab's Value is its table index, so tab i always pairs
            ' with view i in mvReportGrids.
            For i = 0 To dsReportCompleteList.Tables.Count - 1
                tblCurrentTable = dsReportCompleteList.Tables(i)
                'get name of report category
                If tblCurrentTable.Rows.Count > 0 Then
                    ' The category name comes from the first row, so every row of a table is
                    ' expected to share one category.
                    sTableName = tblCurrentTable.Rows(0).Item("Report_Category_Description").ToString
                Else
                    ' A table with no rows is labelled "User Defined Reports", the label
                    ' tabReportCategories_MenuItemClick checks to show the New button.
                    sTableName = "User Defined Reports"
                End If

                'create the tabs
                tabReportCategories.Items.Add(New MenuItem(sTableName, CStr(i)))

            Next
        End If

        'Populate each view with a GridView
        For i = 0 To dsReportCompleteList.Tables.Count - 1
            ' Views are added in the same table order as the tabs, which keeps the index mapping
            ' between the two.
            tblCurrentTable = dsReportCompleteList.Tables(i)
            'get name of report category
            If tblCurrentTable.Rows.Count > 0 Then
                sTableName = tblCurrentTable.Rows(0).Item("Report_Category_Description").ToString
            Else
                sTableName = "User Defined Reports"
            End If

            'create the view
            Dim currentView As New View
            ' A fixed ID per table index lets the grid's row events and state line up between
            ' requests.
            Dim dg As New GridView

            'Assign the appropriate style to the DataGrid
            dg.CssClass = "grid_common"
            dg.RowStyle.CssClass = "grid_item"
            dg.SelectedRowStyle.CssClass = "grid_selected_item"
            dg.HeaderStyle.CssClass = "grid_header"
            dg.AlternatingRowStyle.CssClass = "grid_alt_item"
            dg.AutoGenerateColumns = False
            ' Matches the 489 width given to the visible title column.
            dg.Width = 489
            dg.ID = "dgDynamicReportGridView_" + i.ToString

            ' The tab name becomes the heading of the visible title column.
            AddColumnsToGridView(dg, sTableName)

            ' Attached before DataBind so the handler runs for each row as it is bound.
            AddHandler dg.RowDataBound, AddressOf dgDynamicReportCategory_OnRowDataBound

            ' The handler reads this DataTable back from DataSource to find each row's ReportID.
            dg.DataSource = tblCurrentTable
            dg.DataBind()

            currentView.Controls.Add(dg)

            mvReportGrids.Views.Add(currentView)
        Next

        If Not IsPostBack Then
            'Activate the previous tab
            Dim iPrevTab As Int16
            ' The saved tab index is used only when it lies from 0 to one less than the tab count;
            ' otherwise the first tab is shown. For example, with 3 tabs a saved value of 3 falls
            ' back to 0.
            If Session("PreviousReportListTab") <> Nothing And Session("PreviousReportListTab") > -1 And Session("PreviousReportListTab") < tabReportCategories.Items.Count Then
                iPrevTab = Session("PreviousReportListTab")
            Else
                iPrevTab = 0
            End If
            tabReportCategories.Items(iPrevTab).Selected = True
            ' The view index is set alongside the tab so the selected tab and the visible grid
            ' agree.
            mvReportGrids.ActiveViewIndex = iPrevTab
        End If
    End Sub
    ''' <summary>
    ''' Runs on every load, postbacks included, so the two advanced-report session keys are cleared
    ''' each time this control is shown.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim sDeleteHandler As String

        ' Returning false from onclick when the user cancels stops the button's postback, so no
        ' delete request reaches the server.
        sDeleteHandler = "if(confirm('Do you want to delete this User Defined Report?')){}else{return false}"
        btnDeleteUDR.Attributes.Add("onclick", sDeleteHandler)

        'remove session variables for AdvRptConditions
        'and AdvRptCriteriaElements when this page is first loaded
        If Common.IsInSession(Session, "AdvRptConditions") Then
            Session.Remove("AdvRptConditions")
        End If
        If Common.IsInSession(Session, "AdvRptCriteriaElements") Then
            Session.Remove("AdvRptCriteriaElements")
        End If

    End Sub

#Region "GridView Creation"
    ''' <summary>
    ''' This method populates an empty GridView object with the columns needed
    ''' for that grid.
    ''' </summary>
    ''' <param name="dgSourceGrid">An empty GridView object</param>
    ''' <param name="TabName">The name of the current tab.  Used as a column heading</param>
    Private Sub AddColumnsToGridView(ByRef dgSourceGrid As GridView, ByVal TabName As String)
        ' Create columns to use for the DataGrid
        Dim ColumnFieldNames() As String = {"Report_Title", "ReportID", "Report_Description"}
        ' The tab name replaces the header of the visible column; the other two keep their field
        ' names.
        Dim ColumnHeadingNames() As String = {TabName, "ReportID", "Report_Description"}
        ' Only the first column is visible, so the zero widths of the hidden columns do not affect
        ' layout.
        Dim ColumnWidths() As Int16 = {489, 0, 0}
        Dim ColumnVisibility() As Boolean = {True, False, False}

        ' The four arrays are parallel: index i picks the field, heading, width and visibility of
        ' the same column.
        For i As Int16 = 0 To ColumnFieldNames.Length - 1 Step 1
            Dim dgDynamicColumn As New BoundField()
            dgDynamicColumn.DataField = ColumnFieldNames(i)
            dgDynamicColumn.HeaderText = ColumnHeadingNames(i)
            dgDynamicColumn.ItemStyle.Width = ColumnWidths(i)
            dgDynamicColumn.Visible = ColumnVisibility(i)
            dgSourceGrid.Columns.Add(dgDynamicColumn)
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Only data rows get click handling; header and footer rows are skipped.
    ''' </summary>
    Private Sub dgDynamicReportCategory_OnRowDataBound(ByVal sender As Object, ByVal e As GridViewRowEventArgs)
        If e.Row.RowType = DataControlRowType.DataRow Then
            'Add the script to call the method to update the hidden field which will get the
            'selected report information if the select button is clicked

            'get ReportID from column 1 of the grid
            Dim dgDynamicReport As GridView = CType(sender, GridView)
            Dim tblDynamicReports As DataTable = CType(dgDynamicReport.DataSource, DataTable)
            ' e.Row.RowIndex is used as a position in the bound DataTable, which holds while rows
            ' are bound in table order with no paging or sorting set.
            Dim sReportID As String = tblDynamicReports.Rows(e.Row.RowIndex).Item("ReportID").ToString
            e.Row.Attributes.Add("style", "cursor:pointer")
            ' Builds a client call with row index, grid ID, report ID and description; single
            ' quotes in the description become double quotes so they cannot end the quoted
            ' JavaScript argument early.
            e.Row.Attributes("onclick") = "rowSelected('" + e.Row.RowIndex.ToString + "', '" + CType(sender, GridView).ID + "', '" + sReportID + "', '" + ReportCommon.GetReportDescription(sReportID).Replace("'", Chr(34)) + "');"

        End If
    End Sub
    Private Sub btnNewUDR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewUDR.Click
        ' An empty GUID as id asks the user-defined report launcher for a new report. False lets
        ' the request finish normally instead of ending it at once.
        Response.Redirect("ReportLauncherUserDefinedReport.aspx?id=" + Guid.Empty.ToString, False)
    End Sub
    Protected Sub tabReportCategories_MenuItemClick(ByVal sender As Object, ByVal e As MenuEventArgs) Handles tabReportCategories.MenuItemClick
        Dim item As MenuItem = e.Item
        ' item.Value is the table index set when the tab was created. The index is saved so the
        ' same tab is reselected on the next first-time load.
        mvReportGrids.ActiveViewIndex = CInt(item.Value)
        Session("PreviousReportListTab") = mvReportGrids.ActiveViewIndex

        'display button for new UDR only if last tab is selected
        If tabReportCategories.SelectedItem.Text = "User Defined Reports" Then
            btnNewUDR.Visible = True
            txtDescription.Text = "Click 'New' to create a new User Defined Report"
        Else
            btnNewUDR.Visible = False
            txtDescription.Text = "Click on a Report to see a description"
        End If
    End Sub
    Protected Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
        ' Nothing happens until a report row has been chosen.
        If hidSelectedReportID.Value = String.Empty Then
            Exit Sub
        End If
        Dim sReportLauncherLocation As String = String.Empty
        Dim sWebServiceLocation As String = String.Empty
        ' Maps a built-in report ID to its launcher page and optional web service. Several IDs
        ' share a launcher and are told apart by Session("SelectedReportType"); for example "12"
        ' stores MILESTONES_REPORT and opens ReportLauncherFlowChart.aspx with
        ' WSFlowChartReport.asmx.
        Select Case hidSelectedReportID.Value
            Case "1"
                sReportLauncherLocation = "ReportLauncherInp.aspx"
                sWebServiceLocation = "WSInpatientScreeningReport.asmx"
            Case "2"
                sReportLauncherLocation = "ReportLauncherOutp.aspx"
                sWebServiceLocation = "WSOutpatientScreeningReport.asmx"
            Case "3"
                sReportLauncherLocation = "ReportLauncherPhysician.aspx"
                sWebServiceLocation = String.Empty
            Case "4"
                sReportLauncherLocation = "ReportLauncherHearing.aspx"
                sWebServiceLocation = "WSHearingLossReport.asmx"
            Case "5"
                sReportLauncherLocation = "ReportLauncherRiskIndicator.aspx"
                sWebServiceLocation = "WSRiskIndicatorReport.asmx"
            Case "6"
                sReportLauncherLocation = "ReportLauncherEarlyIntervention.aspx"
                sWebServiceLocation = String.Empty
            Case "7"
                sReportLauncherLocation = "ReportLauncherAmplification.aspx"
                sWebServiceLocation = String.Empty
            Case "8"
                sReportLauncherLocation = "ReportLauncherNeedOutp.aspx"
                sWebServiceLocation = String.Empty
            Case "9"
                sReportLauncherLocation = "ReportLauncherBabyNeedDx.aspx"
                sWebServiceLocation = "WSNeedDxReport.asmx"
            Case "10"
                Session("SelectedReportType") = ReportGeneralCondition.SUMMARY_TYPE.FLOWCHART
                sReportLauncherLocation = "ReportLauncherFlowChart.aspx"
                sWebServiceLocation = "WSFlowChartReport.asmx"
            Case "11"
                sReportLauncherLocation = "ReportLauncherScreenerProfile.aspx"
                sWebServiceLocation = String.Empty
            Case "12"
                Session("SelectedReportType") = ReportGeneralCondition.SUMMARY_TYPE.MILESTONES_REPORT
                sReportLauncherLocation = "ReportLauncherFlowChart.aspx"
                sWebServiceLocation = "WSFlowChartReport.asmx"
            Case "13"
                Session("SelectedReportType") = ReportGeneralCondition.SUMMARY_TYPE.TECHNOLOGY_REPORT
                sReportLauncherLocation = "ReportLauncherFlowChart.aspx"
                sWebServiceLocation = "WSFlowChartReport.asmx"
            Case "14"
                Session("SelectedReportType") = ReportGeneralCondition.SUMMARY_TYPE.HOSPITAL_SUMMARY
                sReportLauncherLocation = "ReportLauncherFlowChart.aspx"
                sWebServiceLocation = "WSFlowChartReport.asmx"
            Case "15"
                Session("SelectedReportType") = ReportGeneralCondition.SUMMARY_TYPE.QUARTERLY_REPORT
                sReportLauncherLocation = "ReportLauncherFlowChart.aspx"
                sWebServiceLocation = "WSFlowChartReport.asmx"
            Case "16"
                sReportLauncherLocation = "ReportLauncherCDCReportData.aspx"
                sWebServiceLocation = String.Empty
            Case "17"
                Session("SelectedReportType") = ReportGeneralCondition.DATACLEANING_TYPE.DUP_MEDID
                sReportLauncherLocation = "ReportLauncherDataCleaning.aspx"
                sWebServiceLocation = "WSDataCleaningReport.asmx"
            Case "18"
                Session("SelectedReportType") = ReportGeneralCondition.DATACLEANING_TYPE.PROBABLE_DUP
                sReportLauncherLocation = "ReportLauncherDataCleaning.aspx"
                sWebServiceLocation = "WSDataCleaningReport.asmx"
            Case Else
                'redirect to default reporting page
                sReportLauncherLocation = "ReportLauncherUserDefinedReport.aspx?id=" + hidSelectedReportID.Value
                sWebServiceLocation = String.Empty
        End Select

        ' Parsed as (sWebServiceLocation = String.Empty) = False, i.e. true only when a service
        ' name was set. When no service is set, Session("ReportWebService") keeps whatever value
        ' it had.
        If sWebServiceLocation = String.Empty = False Then
            ' The service file name is appended to the WebServiceLocation app setting; for example
            ' "WSNeedDxReport.asmx" is added after that setting's value.
            sWebServiceLocation = System.Web.Configuration.WebConfigurationManager.AppSettings.Get("WebServiceLocation") + sWebServiceLocation
            Session("ReportWebService") = sWebServiceLocation
        End If

        ' False lets the rest of the page lifecycle finish instead of ending the response at once.
        Response.Redirect(sReportLauncherLocation, False)
    End Sub

    Protected Sub btnDeleteUDR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteUDR.Click
        'delete the selected report from syReport
        Dim dbc As New HiTrack_4.BusinessLayer.DataAccess.DatabaseConnection(Common.ConnectionString)
        ' When the connection check fails, the user sees a message and no delete is attempted.
        If dbc.ValidateConnection = False Then
            Common.PopupMessage(Response, "An unepected error occurred when connecting to the database.")
            Exit Sub
        End If

        ' Single quotes in the ID are doubled so the value stays one quoted argument to
        ' procDeleteFormSetting.
        dbc.ExecuteNonQuery("procDeleteFormSetting '" + hidSelectedReportID.Value.Replace("'", "''") + "'")

        'refresh the session variable containing all reports
        dsReportCompleteList = ReportCommon.GetReportCompleteList(System.Web.Configuration.WebConfigurationManager.AppSettings.Get("ConnectionString"))
        ' Replacing the cached list makes the next Init rebuild the tabs and grids from current
        ' data instead of the stale session copy.
        Session("dsReportCompleteList") = dsReportCompleteList

        'refresh the page
        Common.RefreshPage(Response, "")
    End Sub
    ''' <summary>
    ''' Duplicates the selected user-defined report, then reloads the report list and refreshes the
    ''' page.
    ''' </summary>
    Private Sub btnCopyUDR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyUDR.Click
        ''copies the selected UDR
        Dim udrg As New UserDefinedReportGenerator(Common.ConnectionString)
        Try
            ' New Guid throws when the hidden value is not a GUID, for example a built-in ID such
            ' as "12"; the catch shows the error and the list is still reloaded.
            udrg.DuplicateUDR(New Guid(hidSelectedReportID.Value))
        Catch ex As Exception
            Common.PopupMessage(Response, "Could not copy report:" + ex.Message)
        End Try

        'refresh the session variable containing all reports
        dsReportCompleteList = ReportCommon.GetReportCompleteList(System.Web.Configuration.WebConfigurationManager.AppSettings.Get("ConnectionString"))
        ' The copy only shows up in the grid once this refreshed list is in the session.
        Session("dsReportCompleteList") = dsReportCompleteList

        'refresh the page
        Common.RefreshPage(Response, "")
    End Sub
End Class
End Namespace
