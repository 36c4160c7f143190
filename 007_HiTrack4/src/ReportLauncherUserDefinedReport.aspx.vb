Option Explicit On

Imports System.Web.Configuration
Imports HiTrack_4_Reports

''' <summary>
''' Page that lets a signed-in user build, save, reload and run a user-defined report. Page_Load
''' puts a report generator in session. Page_LoadComplete restores a saved definition named by the
''' "id" query value. btnSave_Click turns the control state into XML through GetUDRDefinitionFromUI.
''' btnGenerate_Click builds the filter, sort, column and selection-rule strings and hands the
''' result and criteria to a popup through session keys.
''' </summary>
Public Class ReportLauncherUserDefinedReport
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    ''' <summary>
    ''' Column picker. Its selected-items table, with "id" and "description" columns, drives saving,
    ''' the column list sent for generation and the per-column first/recent rule.
    ''' </summary>
    Protected WithEvents reportElements As UserDefinedReportColumnDefinitions
    ''' <summary>
    ''' Sort control with three slots. Each slot exposes a value, a selected text, a selected index
    ''' and an ascending checkbox.
    ''' </summary>
    Protected WithEvents reportSort As UserDefinedReportSorting
    ''' <summary>
    ''' Filter control that supplies the dates, facility guids, filter options, where clause and
    ''' advanced criteria.
    ''' </summary>
    Protected WithEvents report_launcher As UserDefinedReportSelectionCriteria
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()

    End Sub

#End Region
    Protected WithEvents tsState As Microsoft.Web.UI.WebControls.TabStrip
    Protected WithEvents TabPages As Microsoft.Web.UI.WebControls.MultiPage

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A missing context sends msg=to and a context that is not logged in sends msg=lo. The
        ' "from" value is the page title with spaces turned into hyphens, e.g.
        ' "User-Defined-Report-Selection-Criteria".
        Dim uc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If uc Is Nothing Then
            ' Redirect with True ends the response, so the lines below never run with a null
            ' context.
            Response.Redirect("Login.aspx?msg=to&from=" + getPageTitle().Replace(" ", "-"), True)
        ElseIf Not uc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=" + getPageTitle().Replace(" ", "-"), True)
        End If

        ' Checks the "Reports" permission. On failure a popup and a browser-back script are
        ' written and the response is ended so nothing else renders.
        If Not authorized(uc.User, "Reports") Then
            PopupMessage(Response, "You do not have access to User Defined Reports")
            browserBack(Response)
            Response.End()
        End If

        If Not IsPostBack Then
            ' Runs on the first request only, so the generator is created and set up once with the
            ' facility, user and facility doctors.
            Dim gen As UserDefinedReportGenerator = New UserDefinedReportGenerator(ConnectionString)

            DirectCast(gen, IReport).SetUpCriteria(uc.Facility.Id, uc.User.Id, uc.Facility.FacilityDoctors)
            ' Both keys must be set. SetUIFromUDRDefinition reads "UserDefinedReportGenerator",
            ' while btnSave_Click and Page_LoadComplete read "Report".
            Session.Item("UserDefinedReportGenerator") = gen
            Session.Item("Report") = gen

            ' Keeps report titles to at most 50 characters.
            txtReportName.MaxLength = 50
        End If
    End Sub


    ''' <summary>
    ''' Builds a DSUserDefinedReport from the current control state and returns it as XML, the form
    ''' passed to SaveUDR. The option and element names written here must match the strings
    ''' SetUIFromUDRDefinition selects on, or saved values will not come back.
    ''' </summary>
    Private Function GetUDRDefinitionFromUI() As String
        Dim udrds As New DSUserDefinedReport
        Dim notesDR As DSUserDefinedReport.ReportOptionsRow = udrds.ReportOptions.NewReportOptionsRow

        ' ReportOptions is a name/value table. Title, date option and test type option each get
        ' one row.
        notesDR.option_name = "Title"
        notesDR.option_value = txtReportName.Text.Trim
        udrds.ReportOptions.AddReportOptionsRow(notesDR)

        notesDR = udrds.ReportOptions.NewReportOptionsRow
        notesDR.option_name = "Date Option"
        notesDR.option_value = report_launcher.DateFilterOption
        udrds.ReportOptions.AddReportOptionsRow(notesDR)

        notesDR = udrds.ReportOptions.NewReportOptionsRow
        notesDR.option_name = "Test Type Option"
        notesDR.option_value = report_launcher.TestTypeFilterOption
        udrds.ReportOptions.AddReportOptionsRow(notesDR)

        ' Start and end dates are stored as named rows, not columns, and are looked up by
        ' element_name when loading.
        Dim dateDR As DSUserDefinedReport.DateCriteriaRow = udrds.DateCriteria.NewDateCriteriaRow
        dateDR.date_value = report_launcher.StartDate
        dateDR.element_name = "Start Date"
        udrds.DateCriteria.AddDateCriteriaRow(dateDR)
        dateDR = udrds.DateCriteria.NewDateCriteriaRow
        dateDR.date_value = report_launcher.EndDate
        dateDR.element_name = "End Date"
        udrds.DateCriteria.AddDateCriteriaRow(dateDR)

        ' The three facility guids are matched back by these exact element names in
        ' SetUIFromUDRDefinition's Select Case.
        Dim guidDR As DSUserDefinedReport.GuidCriteriaRow = udrds.GuidCriteria.NewGuidCriteriaRow
        guidDR.element_name = "Birth Facility"
        guidDR.guid_value = report_launcher.BirthFacility
        udrds.GuidCriteria.AddGuidCriteriaRow(guidDR)
        guidDR = udrds.GuidCriteria.NewGuidCriteriaRow
        guidDR.element_name = "IP Facility"
        guidDR.guid_value = report_launcher.IPScreeningSite
        udrds.GuidCriteria.AddGuidCriteriaRow(guidDR)
        guidDR = udrds.GuidCriteria.NewGuidCriteriaRow
        guidDR.element_name = "Nursery"
        guidDR.guid_value = report_launcher.Nursery
        udrds.GuidCriteria.AddGuidCriteriaRow(guidDR)

        ' All three sort slots are always written, even empty ones, with sort_order 1 to 3 and
        ' ascending as "Y" or "N". Loading orders rows by sort_order to put each back in its slot.
        Dim sortDR As DSUserDefinedReport.SortCriteriaRow = udrds.SortCriteria.NewSortCriteriaRow
        sortDR.col_name = reportSort.Sort1Value
        sortDR.sort_order = 1
        If reportSort.cbxAscending1_Checked Then
            sortDR.ascending = "Y"
        Else
            sortDR.ascending = "N"
        End If
        udrds.SortCriteria.AddSortCriteriaRow(sortDR)
        sortDR = udrds.SortCriteria.NewSortCriteriaRow
        sortDR.col_name = reportSort.Sort2Value
        sortDR.sort_order = 2
        If reportSort.cbxAscending2_Checked Then
            sortDR.ascending = "Y"
        Else
            sortDR.ascending = "N"
        End If
        udrds.SortCriteria.AddSortCriteriaRow(sortDR)
        sortDR = udrds.SortCriteria.NewSortCriteriaRow
        sortDR.col_name = reportSort.Sort3Value
        sortDR.sort_order = 3
        If reportSort.cbxAscending3_Checked Then
            sortDR.ascending = "Y"
        Else
            sortDR.ascending = "N"
        End If
        udrds.SortCriteria.AddSortCriteriaRow(sortDR)


        ' Column numbers are 1-based in selection order. Example: selected rows "A" and "B
        ' (First)" give col_number 1 and 2, with selection_rule "" and "ASC".
        Dim itemCount As Int16 = 1
        Dim selectedItems As DataTable = reportElements.RetrieveSelectedItems
        For Each dr As DataRow In selectedItems.Rows
            Dim colDR As DSUserDefinedReport.ColumnSelectionRow = udrds.ColumnSelection.NewColumnSelectionRow
            colDR.col_name = dr("id").ToString
            colDR.col_number = itemCount
            ' The description suffix encodes which value to pick: "(First)" becomes ASC,
            ' "(Recent)" becomes DESC, anything else becomes empty. Loading appends the matching
            ' suffix back.
            If dr("description").ToString.EndsWith("(First)") Then
                colDR.selection_rule = "ASC"
            ElseIf dr("description").ToString.EndsWith("(Recent)") Then
                colDR.selection_rule = "DESC"
            Else
                colDR.selection_rule = String.Empty
            End If
            udrds.ColumnSelection.AddColumnSelectionRow(colDR)
            itemCount += 1S
        Next

        Const advCriteriaTblName As String = "advCriteria"
        ' Any table already using this name is dropped, so the advanced-conditions table added
        ' next is the only one.
        If udrds.Tables.Contains(advCriteriaTblName) Then
            udrds.Tables.Remove(advCriteriaTblName)
        End If
        ' Advanced conditions come from the "AdvRptConditions" session collection and are stored
        ' as rows with their serialized form.
        udrds.Tables.Add(ConvertWebConditionsToWin(CType(Session("AdvRptConditions"), Collection)))

        Return udrds.GetXml
    End Function

    ''' <summary>
    ''' Reverses GetUDRDefinitionFromUI, pushing a loaded definition back into the controls.
    ''' Exceptions propagate to Page_LoadComplete's handler.
    ''' </summary>
    Private Sub SetUIFromUDRDefinition(ByVal ds As HiTrack_4_Reports.DSUserDefinedReport)

        '********************************************************************************************************
        '		Populate Report Option elements.
        '
        '   1) Title
        '   2) Date option
        '   3) Test Type Option
        '********************************************************************************************************
        Dim aryDR() As DataRow = CType(ds, DataSet).Tables("ReportOptions").Select("option_name='Title'")
        ' Each option is applied only when exactly one row matches. Zero or duplicate matches
        ' leave the control unchanged.
        If aryDR.Length = 1 Then
            txtReportName.Text = aryDR(0)("option_value").ToString
        End If

        aryDR = CType(ds, DataSet).Tables("ReportOptions").Select("option_name='Date Option'")
        If aryDR.Length = 1 Then
            report_launcher.DateFilterOption = aryDR(0)("option_value").ToString
        End If

        aryDR = CType(ds, DataSet).Tables("ReportOptions").Select("option_name='Test Type Option'")
        If aryDR.Length = 1 Then
            report_launcher.TestTypeFilterOption = aryDR(0)("option_value").ToString
        End If

        aryDR = CType(ds, DataSet).Tables("DateCriteria").Select("element_name='Start Date'")
        If aryDR.Length = 1 Then
            report_launcher.StartDate = CType(aryDR(0)("date_value"), Date)
        End If

        aryDR = CType(ds, DataSet).Tables("DateCriteria").Select("element_name='End Date'")
        If aryDR.Length = 1 Then
            report_launcher.EndDate = CType(aryDR(0)("date_value"), Date)
        End If

        ' Walks every guid row. Unknown element names are ignored, and a later duplicate name
        ' overwrites an earlier one.
        Dim drEnum As IEnumerator = CType(ds, DataSet).Tables("GuidCriteria").Rows.GetEnumerator
        Dim dr As DSUserDefinedReport.GuidCriteriaRow
        While drEnum.MoveNext

            dr = CType(drEnum.Current, DSUserDefinedReport.GuidCriteriaRow)

            Select Case dr.element_name
                Case "Birth Facility"
                    report_launcher.BirthFacility = dr.guid_value
                Case "IP Facility"
                    report_launcher.IPScreeningSite = dr.guid_value
                Case "Nursery"
                    report_launcher.Nursery = dr.guid_value
            End Select

        End While

        '********************************************************************************************************
        '   Populate Columns elements
        '
        '	1) Column Selection, including Element and column number
        '	2) Sort Criteria
        '********************************************************************************************************
        Dim gen As UserDefinedReportGenerator = CType(Session("UserDefinedReportGenerator"), UserDefinedReportGenerator)
        ' Needs the generator that Page_Load stored in session. Clone copies only the schema, so
        ' tblSelectedColumns starts empty with the same columns.
        Dim tblUDRAvailableColDefs As DataTable = gen.GetUserDefinedReportElements
        Dim tblSelectedColumns As DataTable = tblUDRAvailableColDefs.Clone

        ' Add info to SelectedColumns table (col_name, col_number, and selection_rule)
        For Each selRow As DataRow In CType(ds, DataSet).Tables("ColumnSelection").Rows
            Dim selectionSuffix As String = String.Empty
            ' A null rule reads as an empty string, so no suffix is added. "ASC" gives " (First)"
            ' and "DESC" gives " (Recent)".
            If Not IsNothing(selRow("selection_rule")) Then
                If selRow("selection_rule").ToString = "ASC" Then selectionSuffix = " (First)"
                If selRow("selection_rule").ToString = "DESC" Then selectionSuffix = " (Recent)"
            End If

            Dim newAvailableRow As DataRow = tblSelectedColumns.NewRow
            ' Copies the available definition row whose id equals the saved col_name. Because of
            ' the (0) index, a saved column that is no longer among the available elements throws,
            ' and the whole load is reported as failed.
            newAvailableRow.ItemArray = tblUDRAvailableColDefs.Select("id='" & selRow("col_name").ToString & "'")(0).ItemArray
            ' Example: description "X" with rule DESC becomes "X (Recent)", the same text
            ' GetUDRDefinitionFromUI parses back into DESC.
            newAvailableRow("description") += selectionSuffix
            tblSelectedColumns.Rows.Add(newAvailableRow)
        Next

        ' The column picker receives the selected columns in ColumnSelection row order.
        reportElements.InitializeElementSelectionPage(tblSelectedColumns)

        '  Get sort criteria.
        aryDR = CType(ds, DataSet).Tables("SortCriteria").Select("1=1", "sort_order")
        Dim interactionCount As Int16 = 1
        For i As Integer = 0 To aryDR.Length - 1
            Select Case interactionCount
                Case 1
                    reportSort.Sort1Value = aryDR(i)("col_name").ToString
                    reportSort.cbxAscending1_Checked = IIf(aryDR(i)("ascending").ToString = "Y", True, False)
                Case 2
                    reportSort.Sort2Value = aryDR(i)("col_name").ToString
                    reportSort.cbxAscending2_Checked = IIf(aryDR(i)("ascending").ToString = "Y", True, False)
                Case 3
                    reportSort.Sort3Value = aryDR(i)("col_name").ToString
                    reportSort.cbxAscending3_Checked = IIf(aryDR(i)("ascending").ToString = "Y", True, False)
            End Select

            interactionCount += 1S
        Next

        '********************************************************************************************************
        '       Populate advanced Criteria table.
        '********************************************************************************************************
        Const advCriteriaTblName As String = "advCriteria"
        ' The conditions are put into session before the launcher is told to refresh, because the
        ' launcher rereads them from session.
        If CType(ds, DataSet).Tables.Contains(advCriteriaTblName) Then
            Session("AdvRptConditions") = ConvertWinConditionsToWeb(CType(ds, DataSet).Tables(advCriteriaTblName))
            report_launcher.UpdateAdvancedCriteraFromSession()
        End If
    End Sub

    ''' <summary>
    ''' Shared schema for stored advanced criteria: four string columns, Name, PrettySQL, SQL and
    ''' Condition.
    ''' </summary>
    Private Function getBlankAdvancedCriteriaTable() As DataTable
        Dim blankAdvancedCriteria As DataTable = New DataTable("AdvCriteria")
        blankAdvancedCriteria.Columns.Add("Name", Type.GetType("System.String"))
        blankAdvancedCriteria.Columns.Add("PrettySQL", Type.GetType("System.String"))
        blankAdvancedCriteria.Columns.Add("SQL", Type.GetType("System.String"))
        blankAdvancedCriteria.Columns.Add("Condition", Type.GetType("System.String"))
        Return blankAdvancedCriteria
    End Function

    ''' <summary>
    ''' VB Collection indexes start at 1, hence 1 to Count. Empty conditions are skipped. SQL is
    ''' rendered with a hash built from "userid" and the current user id, and Condition holds the
    ''' serialized form.
    ''' </summary>
    Private Function ConvertWebConditionsToWin(ByVal conditions As Collection) As DataTable
        Dim dt As DataTable = getBlankAdvancedCriteriaTable()
        For index As Integer = 1 To conditions.Count
            Dim fc As HiTrack_4_Reports.Reports.FilterCondition = CType(conditions.Item(index), HiTrack_4_Reports.Reports.FilterCondition)
            If Not fc.isEmpty Then
                Dim dr As DataRow = dt.NewRow
                With dr
                    .Item("Name") = fc.Name
                    .Item("PrettySQL") = fc.PrettySQL
                    .Item("SQL") = fc.SQL(BusinessLayer.Common.Hash("userid", CType(Session("sessionContext"), SessionContext).User.Id))
                    .Item("Condition") = fc.Serialize
                End With
                dt.Rows.Add(dr)
            End If
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Only the Condition column is read back. Each row is deserialized into a FilterCondition, in
    ''' row order.
    ''' </summary>
    Private Function ConvertWinConditionsToWeb(ByVal advCriteria As DataTable) As Collection
        Dim conditions As New Collection
        For Each dr As DataRow In advCriteria.Rows

            conditions.Add(HiTrack_4_Reports.Reports.FilterCondition.Deserialize(dr("Condition").ToString))

        Next
        Return conditions
    End Function


    ''' <summary>
    ''' Also used to build the "from" value on login redirects.
    ''' </summary>
    Public Function getPageTitle() As String
        Return "User Defined Report Selection Criteria"
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:900px;"
    End Function

    ''' <summary>
    ''' Adds the current facility restriction to the launcher's clause. Example: "x=1" becomes "x=1
    ''' AND dbo.vwBabyFullForFacility.facility_id = '&lt;id&gt;'". An empty clause gives only the
    ''' facility condition.
    ''' </summary>
    Private Function whereClause() As String
        Dim retStr As String = report_launcher.whereClause

        If retStr <> "" Then retStr &= " AND "
        retStr &= "dbo.vwBabyFullForFacility.facility_id = '" & Session.Item("sessionContext").Facility.Id.ToString & "'"

        Return retStr
    End Function
    ''' <summary>
    ''' Returns two strings: (0) an order list over positional columns colN, using the dropdown
    ''' index, and (1) readable text. Example: slot 1 has index 2, text "Birth Date", descending;
    ''' slot 2 has index 1, text "Name", ascending. The result is "convert(datetime,col2) DESC,col1
    ''' ASC" and "Birth Date DESC,Name ASC".
    ''' </summary>
    Private Function sortClause() As String()
        Dim sortText As String = String.Empty
        Dim sortNumbers As String = String.Empty
        Dim va As Int16

        ' sort columns:
        Dim ascendText As String
        ' A slot counts only when its selected text is non-empty. Text containing "date" is
        ' wrapped in convert(datetime,...) so it orders chronologically, not as text.
        If reportSort.ddlSort1_SelectedText <> String.Empty Then
            va = reportSort.ddlSort1_SelectedIndex

            If reportSort.cbxAscending1_Checked Then
                ascendText = " ASC,"
            Else
                ascendText = " DESC,"
            End If

            If reportSort.ddlSort1_SelectedText.ToLower.Contains("date") Then
                sortNumbers &= "convert(datetime,col" & va.ToString & ")" & ascendText
            Else
                sortNumbers &= "col" & va.ToString & ascendText
            End If

            sortText &= reportSort.ddlSort1_SelectedText & ascendText
        End If

        ' Slots 2 and 3 are also skipped when their selected text already occurs inside
        ' sortNumbers.
        If reportSort.ddlSort2_SelectedText <> String.Empty AndAlso sortNumbers.IndexOf(reportSort.ddlSort2_SelectedText) = -1 Then
            va = reportSort.ddlSort2_SelectedIndex

            If reportSort.cbxAscending2_Checked Then
                ascendText = " ASC,"
            Else
                ascendText = " DESC,"
            End If

            If reportSort.ddlSort2_SelectedText.ToLower.Contains("date") Then
                sortNumbers &= "convert(datetime,col" & va.ToString & ")" & ascendText
            Else
                sortNumbers &= "col" & va.ToString & ascendText
            End If

            sortText &= reportSort.ddlSort2_SelectedText & ascendText
        End If

        If reportSort.ddlSort3_SelectedText <> String.Empty AndAlso sortNumbers.IndexOf(reportSort.ddlSort3_SelectedText) = -1 Then
            va = reportSort.ddlSort3_SelectedIndex

            If reportSort.cbxAscending3_Checked Then
                ascendText = " ASC,"
            Else
                ascendText = " DESC,"
            End If

            If reportSort.ddlSort3_SelectedText.ToLower.Contains("date") Then
                sortNumbers &= "convert(datetime,col" & va.ToString & ")" & ascendText
            Else
                sortNumbers &= "col" & va.ToString & ascendText
            End If

            sortText &= reportSort.ddlSort3_SelectedText & ascendText
        End If

        ' Each entry ends with a comma, so only the final trailing comma is trimmed.
        If sortNumbers.EndsWith(",") Then sortNumbers = sortNumbers.Remove(sortNumbers.Length - 1, 1)
        If sortText.EndsWith(",") Then sortText = sortText.Remove(sortText.Length - 1, 1)

        Dim retList(1) As String
        retList(0) = sortNumbers
        retList(1) = sortText

        Return retList
    End Function
    ''' <summary>
    ''' Comma-separated column ids in selection order. It returns an empty string when nothing is
    ''' selected, which btnGenerate_Click treats as no columns.
    ''' </summary>
    Private Function IncludeElementClause() As String
        Dim col As String = String.Empty
        Dim sel As DataTable = reportElements.RetrieveSelectedItems

        For Each row As DataRow In sel.Rows
            Dim colname As String = row.Item("id").ToString
            col &= colname.ToString & ","
        Next

        If col.EndsWith(",") Then col = col.Remove(col.Length - 1, 1)

        Return col
    End Function
    ''' <summary>
    ''' One rule per selected column, in the same order as IncludeElementClause. "(First)" gives
    ''' ASC; every other description, plain or "(Recent)", gives DESC.
    ''' </summary>
    Private Function selectionFunctionsClause() As String
        Dim sel As DataTable = reportElements.RetrieveSelectedItems
        Dim selClause As String = String.Empty

        For Each row As DataRow In sel.Rows
            selClause += IIf(row.Item("description").ToString.EndsWith("(First)"), "ASC,", "DESC,")
        Next

        ' Drops the trailing comma left by the loop.
        selClause = selClause.Remove(selClause.Length - 1, 1)

        Return selClause
    End Function

    ''' <summary>
    ''' Condition session data is cleared before leaving. Redirect with False lets the page finish
    ''' its lifecycle.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        report_launcher.CleanupConditionSessions()
        Response.Redirect("ReportList.aspx", False)
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click

        ' Set to 1 when any two non-empty slots share the same value. This is checked before any
        ' clause is built.
        Dim errorSorts As Integer = If((reportSort.ddlSort1_SelectedText <> String.Empty AndAlso reportSort.ddlSort2_SelectedText <> String.Empty AndAlso reportSort.Sort1Value = reportSort.Sort2Value) OrElse (reportSort.ddlSort1_SelectedText <> String.Empty AndAlso reportSort.ddlSort3_SelectedText <> String.Empty AndAlso reportSort.Sort1Value = reportSort.Sort3Value) OrElse (reportSort.ddlSort2_SelectedText <> String.Empty AndAlso reportSort.ddlSort3_SelectedText <> String.Empty AndAlso reportSort.Sort2Value = reportSort.Sort3Value), 1, 0)

        ' The Integer is used as a condition, so any non-zero value counts as True.
        If errorSorts Then
            PopupMessage(Response, "A column has been specified more than once in the Sort By list. Columns in the Sort By list must be unique.")
            Exit Sub
        End If

        Dim wherestr As String = whereClause()
        Dim sorts As String() = sortClause()
        Dim sortStr As String = sorts(0)

        Dim ReverseText As String = sorts(1)
        Dim elements As String = IncludeElementClause()

        ' Generation needs at least one selected column.
        If elements.Trim = String.Empty Then
            PopupMessage(Response, "Please select at least one column, and a maximum of 8 columns for this report")
            Exit Sub
        End If

        ' The request carries the filter, order list, column ids and per-column selection rules.
        ' The last of these is built only after the empty check above.
        Dim rg As New UserDefinedReportGenerationRequest(wherestr, sortStr, elements, selectionFunctionsClause)
        Try
            ' A fresh generator is created here instead of reusing the session one.
            Dim gen As New UserDefinedReportGenerator(ConnectionString)
            ' The popup page reads the results and the criteria table from these two session keys.
            Session.Item("DataSetPrinterSource") = gen.GenerateReport(rg)

            Dim dsCritTable As New DataSet
            ' Plain and advanced criteria are merged into dsCritTable, and its first table is what
            ' gets passed on.
            ReportCommon.winProcessCriteriaAndAdvCriteriaTable(dsCritTable, report_launcher.criteria, report_launcher.advCriteria)

            Session.Item("DataSetPrinterCriteria") = dsCritTable.Tables(0)
            PopupWindow(Response, "Popups/DataSetPrinter.aspx", String.Empty, String.Empty, True)
        Catch exc As Exception
            PopupMessage(Response, exc.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Does nothing unless both the generator and the context are in session.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim report As UserDefinedReportGenerator = CType(Session("Report"), UserDefinedReportGenerator)
        Dim uc As SessionContext = CType(Session("sessionContext"), SessionContext)

        Dim settingsExist As Integer = If(report Is Nothing OrElse uc Is Nothing, 0, 1)

        If settingsExist Then
            Dim selectedItems As DataTable = reportElements.RetrieveSelectedItems
            ' Saving requires between 1 and 8 selected columns.
            If selectedItems.Rows.Count > 0 And selectedItems.Rows.Count < 9 Then
                If txtReportName.Text.Trim = "" Then
                    PopupMessage(Response, "Please enter a name for this report.")

                Else
                    ' The session key is suffixed with ClientID. It holds Guid.Empty for a new
                    ' report or the loaded id. The returned id is stored, so the next save passes
                    ' it again.
                    Dim id As Guid = report.SaveUDR(uc.User.Id, uc.Facility.Id, CType(Session("SelectedUDR" & Me.ClientID), Guid), GetUDRDefinitionFromUI, txtReportName.Text.Trim)
                    Session("SelectedUDR" & Me.ClientID) = id
                    PopupMessage(Response, "Report saved.")
                End If
            Else
                PopupMessage(Response, "Please select at least one column, and a maximum of 8 columns for this report")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs after the Load phase, so the child controls are ready before a saved definition is
    ''' pushed into them. This happens on the first request only.
    ''' </summary>
    Private Sub Page_LoadComplete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.LoadComplete
        If Not IsPostBack Then
            Dim gen As UserDefinedReportGenerator = CType(Session.Item("Report"), UserDefinedReportGenerator)
            Dim uc As SessionContext = CType(Session("sessionContext"), SessionContext)

            If Not Request.QueryString("id") Is Nothing AndAlso Request.QueryString("id") <> "" Then

                ' The following code determines whether or not the parameters page has been
                ' accessed with an ID, and if so loads that report definition.
                Dim udrId As Guid = New Guid(Request.QueryString("id"))
                ' The id is stored before loading so a later save targets it. It is reset to
                ' Guid.Empty if loading fails.
                Session("SelectedUDR" & Me.ClientID) = udrId

                ' An empty guid means there is nothing to load.
                If Not udrId.Equals(Guid.Empty) Then

                    Try
                        SetUIFromUDRDefinition(gen.LoadUDR(uc.User.Id, uc.Facility.Id, udrId))
                    Catch ex As Exception
                        PopupMessage(Response, "Report Not Loaded. " & ex.Message)
                        Session("SelectedUDR" & Me.ClientID) = Guid.Empty
                    End Try
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each change to the column selection rebinds the sort dropdowns to just the selected columns.
    ''' </summary>
    Private Sub reportElements_SelectedItemsChanged(ByVal SelectedItems As System.Data.DataTable) Handles reportElements.SelectedItemsChanged
        reportSort.BindDDLs(SelectedItems)
    End Sub
End Class
