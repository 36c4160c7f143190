' Collects filter choices for a hearing-loss report, turns them into SQL where clauses and
' criteria tables, runs the report query and exports a Crystal Reports PDF to a temporary folder
' before opening it in a popup. On first load it checks the session context, wires hidden inputs
' so client-side value changes post back through hidden buttons, builds the report object, stores
' it in session under "Report" and fills the sort and loss-type lists. The report click handler
' reads that session object back, so it depends on a first load having run in the same session.
' whereClause, lossTypeWhereClause, criteria and advCriteria are called from the click handler and
' read the same control state.
Imports System.Web
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.BusinessLayer.DataAccess
Imports HiTrack_4_Reports
Imports HiTrack_4.BusinessLayer.SecurityLayer
Imports System.Web.Configuration
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Namespace Controls
Public Class ReportLauncherHearing1
    Inherits System.Web.UI.UserControl

    Protected WithEvents hidReport As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnReport As System.Web.UI.WebControls.Button
    Protected WithEvents hidConditionChange As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnConditionChange As System.Web.UI.WebControls.Button
    Protected WithEvents chkOnlyIncludeConfirmed As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkIncludeNormal As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkIncludeSuspected As System.Web.UI.WebControls.CheckBox
    Protected WithEvents rdoLossType As System.Web.UI.WebControls.RadioButtonList
    Protected WithEvents listLossType As System.Web.UI.WebControls.CheckBoxList
    Protected WithEvents ddlSortBy As System.Web.UI.WebControls.DropDownList
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents ReportGeneralCondition1 As ReportGeneralCondition
    Protected WithEvents ReportExtraConditionGrid1 As ReportExtraConditionGrid
    ''' <summary>
    ''' Built in SetupReport and kept in session; on postbacks it is reassigned from
    ''' Session("Report") because control fields do not survive between requests.
    ''' </summary>
    Private report As HearingLossReport
    ''' <summary>
    ''' Resolved on every load; later methods dereference it without null checks and rely on
    ''' Page_Load's redirect having ended the request when it is missing.
    ''' </summary>
    Protected sc As SessionContext

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then
            ' Redirect with endResponse True stops the rest of the page, so no later code runs
            ' with a null context; msg is "to" when there is no context and "lo" when the user is
            ' not logged in.
            Response.Redirect("Login.aspx?msg=to&from=HSReport", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=HSReport", True)
        End If

        If IsPostBack = False Then
            ReportGeneralCondition1.setTestTypeDisabled() 'can only report AABR data
            ' When client script changes a hidden field's value, onpropertychange or onchange runs
            ' the postback reference of the matching hidden button, so btnReport_Click or
            ' btnConditionChange_Click fires without a visible click.
            Me.hidReport.Attributes.Add("onpropertychange", Me.Page.ClientScript.GetPostBackEventReference(btnReport, String.Empty))
            Me.hidReport.Attributes.Add("onchange", Me.Page.ClientScript.GetPostBackEventReference(btnReport, String.Empty))
            Me.hidConditionChange.Attributes.Add("onpropertychange", Me.Page.ClientScript.GetPostBackEventReference(btnConditionChange, String.Empty))
            Me.hidConditionChange.Attributes.Add("onchange", Me.Page.ClientScript.GetPostBackEventReference(btnConditionChange, String.Empty))

            '46169
            SetupReport()   'setup report object so that reportddl can be accessed
            ' report is Nothing until SetupReport runs; the DataSet's "sortBy" table supplies the
            ' name/value pairs for the sort list.
            Dim ds As DataSet = report.getReportDDL
            ddlSortBy.DataSource = ds
            ddlSortBy.DataMember = "sortBy"
            ddlSortBy.DataTextField = "name"
            ddlSortBy.DataValueField = "value"
            ddlSortBy.DataBind()

            ' A blank item is appended and selected as the default; btnReport_Click treats the
            ' last index as no sort chosen. With three sort options the blank is index 3, which
            ' equals Count - 1.
            ddlSortBy.Items.Add("")
            ddlSortBy.SelectedIndex = ddlSortBy.Items.Count - 1

            Dim ds1 As New DataSet
            Dim db As New DatabaseConnection(Common.ConnectionString)
            Dim sql As String
            sql = "select * from disposition_type"
            db.Fill(sql, ds1)
            ' description is shown and code is the item value that lossTypeWhereClause quotes into
            ' its IN list.
            listLossType.DataSource = ds1.Tables(0)
            listLossType.DataTextField = "description"
            listLossType.DataValueField = "code"
            listLossType.DataBind()

            Session.Add("DSReportDDL", ds)
            'End 46169
        Else
        End If
    End Sub

    Private Sub SetupReport()
        ' Any earlier report in session is dropped first so each fresh load starts from a new
        ' object scoped to the current facility, user and facility doctors.
        If Common.IsInSession(Session, "Report") Then Session.Remove("Report")
        report = New HearingLossReport(Common.ConnectionString)
        report.SetUpCriteria(sc.Facility.Id, sc.User.Id, sc.Facility.FacilityDoctors)

        Dim screened_by_months, loss_id_by_months, enrolled_by_months As Integer
        Dim n As Int16
        n = Convert.ToInt16(Request.QueryString("ms"))

        ' The three milestone month counts are zeroed, handed to LoadMilestoneNumbers for this
        ' user, then passed on to SetMileStones.
        screened_by_months = 0
        loss_id_by_months = 0
        enrolled_by_months = 0
        sc.Facility.LoadMilestoneNumbers(screened_by_months, loss_id_by_months, enrolled_by_months, sc.User.Id)
        report.SetMileStones(screened_by_months, loss_id_by_months, enrolled_by_months)
        Session("Report") = report
    End Sub
    ''' <summary>
    ''' The outer Finally adds the CloseProgressBar cookie on every exit, including the Exit Sub
    ''' paths taken by validation and error handling.
    ''' </summary>
    Private Sub btnReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReport.Click
        Try
            Dim ds As DataSet
            Dim uniquefilename As String
            Dim txtVersion As TextObject
            Dim rpt As HearingLoss = Nothing
            Dim contact As String
            Dim b As Boolean = False
            Dim conditionChoice As String

            Try
                'begin validity checks
                If Me.rdoLossType.SelectedIndex = 1 Then
                    'look for atleast one checkbox selected
                    Dim listLossTypeIndex As Int16

                    ' With option index 1 (chosen loss types), at least one box must be ticked;
                    ' lossTypeWhereClause and criteria both trim a trailing separator and assume
                    ' at least one selected item.
                    For listLossTypeIndex = 0 To CShort(listLossType.Items.Count - 1)
                        If listLossType.Items(listLossTypeIndex).Selected = True Then
                            b = True
                            Exit For
                        End If
                    Next
                    If Not b Then
                        Common.PopupMessage(Response, "Please select a loss type for this report.")
                        Exit Sub
                    End If
                End If

                'begin validity checks: status choice
                If Me.chkIncludeNormal.Checked = False And Me.chkIncludeSuspected.Checked = False And Me.chkOnlyIncludeConfirmed.Checked = False Then
                    ' At least one status box is required because criteria trims two characters
                    ' from the joined status text, and Substring with a negative length throws on
                    ' an empty string.
                    Common.PopupMessage(Response, "Please select a hearing status for this report.")
                    Exit Sub
                End If
                'end validity checks

                'begin prepare report parameters
                report = DirectCast(Session("Report"), HearingLossReport)
                Dim sortBy, sortByName As String
                sortBy = ""
                sortByName = ""
                ' The last index is the blank item from Page_Load; leaving it selected sends an
                ' empty sortBy and labels the sort as "Child's Name".
                If ddlSortBy.SelectedIndex <> ddlSortBy.Items.Count - 1 Then
                    sortBy = ddlSortBy.SelectedItem.Value
                    sortByName = ddlSortBy.SelectedItem.Text
                Else
                    sortByName = "Child's Name"
                End If
                contact = ReportGeneralCondition1.getContactInfo
                ' whereClause, lossTypeWhereClause, criteria and advCriteria are all evaluated
                ' here from the current control state; contact is also reused later to decide
                ' whether the contact section is shown.
                ds = report.winRun(whereClause, lossTypeWhereClause, contact, ReportGeneralCondition1.getMethodDesc, sortBy, sc.Facility.Name, sortByName, criteria, advCriteria, Me.chkOnlyIncludeConfirmed.Checked, Me.chkIncludeSuspected.Checked, Me.chkIncludeNormal.Checked)
                'end prepare report parameters

                'begin error/warning checks
                If ds Is Nothing OrElse ds.Tables("BabyInfo").Rows.Count = 0 Then
                    Common.PopupMessage(Response, "No Data Retrieved. Search criteria is too narrow. Please widen your criteria")
                    Exit Sub
                End If
                'end error/warning checks

                If sc.Log_User_Views Then
                    ' Logging failures are caught here and shown as a message, so the report still
                    ' renders; each row of the third table needs a Guid in its "id" column.
                    Try
                        For Each r As DataRow In ds.Tables(2).Rows
                            sc.Facility.ProtocolEngine.LogUserView(CType(r("id"), Guid), "Hearing Disposition.", sc.User.Name)
                        Next
                    Catch ex As System.Exception
                        Common.PopupMessage(Response, "Could not log user views for HS report:" & ex.Message)
                    End Try
                End If

                'begin prepare report object
                rpt = New HearingLoss
                ' The same unique name is joined to the TmpReports folder for the export and to
                ' URLTmpReports for the popup link, so both settings must refer to the same
                ' location.
                uniquefilename = Common.UniqueFilename(Date.Now, "pdf")
                'end prepare report object

                'begin showing version
                txtVersion = CType(rpt.Section1.ReportObjects("HTVersionInfo"), TextObject)
                ' The HTVersionInfo text object in Section1 is overwritten with a fixed version
                ' string.
                txtVersion.Text = "HI*TRACK Web 4.5.2"
                'end showing version

                'begin prepare explanation text
                If ReportGeneralCondition1.getMethodDesc Then report.SetExplanationText(rpt.ExplanationSection)
                'end prepare explanation text

                'start prepare contact section
                rpt.SetDataSource(ds)
                rpt.Refresh()
                conditionChoice = contact
                ' Section6 holds the contact information and is shown only when contact is exactly
                ' "Y"; any other value suppresses it.
                If conditionChoice = "Y" Then
                    rpt.Section6.SectionFormat.EnableSuppress = False
                Else
                    rpt.Section6.SectionFormat.EnableSuppress = True
                End If
                'end of prepare contact information


                'begin rendering
                rpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.PortableDocFormat, Common.AppendSlash(WebConfigurationManager.AppSettings("TmpReports")) & uniquefilename)
                Common.PopupWindow(Response, Common.AppendSlash(WebConfigurationManager.AppSettings("URLTmpReports")) & uniquefilename, "", "", True)
                'end rendering

            Catch qt As HiTrack_4_Reports.Exceptions.QueryTooComplex
                Common.PopupMessage(Response, "The criteria you have selected is too complex.\nPlease try simplifying your criteria.")
                Exit Sub
            Catch ex As Exception
                Common.PopupMessage(Response, ex.Message)
                Exit Sub
            Finally
                ' rpt is still Nothing if the failure happened before it was created, so it is
                ' disposed only when it exists, whether or not the export succeeded.
                If rpt IsNot Nothing Then
                    rpt.Dispose()
                End If
            End Try

        Finally
            Response.Cookies.Add(New HttpCookie("CloseProgressBar", "true"))
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ReportExtraConditionGrid1.CleanupConditionSessions()
        ' endResponse False lets the rest of the page lifecycle finish instead of aborting the
        ' request.
        Response.Redirect("ReportList.aspx", False)
    End Sub

    ''' <summary>
    ''' Called by criteria after the general conditions are added; it adds no rows here.
    ''' </summary>
    Public Sub SpecificConditionCriteria(ByVal ds As DataSet)
    End Sub

    ''' <summary>
    ''' Joins the general and extra condition clauses with AND, always appends the facility filter,
    ''' then appends the inpatient exclusion unless the facility setting is "Y". Example: general
    ''' "a=1" and extra "" give "a=1 AND dbo.vwBabyFullForFacility.facility_id = '&lt;facility
    ''' id&gt;'". The function name serves as the result variable.
    ''' </summary>
    Function whereClause() As String
        whereClause = ReportGeneralCondition1.GeneralConditionWhereClause
        Dim extraWhereClause As String = ReportExtraConditionGrid1.ExtraConditionWhereClause

        If whereClause = "" Then
            whereClause = extraWhereClause
        Else
            If extraWhereClause <> "" Then whereClause = whereClause & " AND " & extraWhereClause
        End If

        If whereClause <> "" Then whereClause += " AND "
        whereClause += "dbo.vwBabyFullForFacility.facility_id = '" & sc.Facility.Id.ToString & "'"

        Dim i As Boolean = False
        Dim _value As String
        _value = sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, i)
        ' Any value other than "Y", including an empty one, appends the exclusion fragment
        ' directly, with no AND inserted here.
        If _value <> "Y" Then
            whereClause += HiTrack_4.BusinessLayer.Common.GenerateExcludeIPBabiesWhereClause("dbo.vwBabyFullForFacility", sc.Facility.Id)
        End If
    End Function
    ''' <summary>
    ''' Index 0 means every loss type, so no filter is added. Otherwise the selected codes go into
    ''' an IN list with single quotes doubled: codes A and B give " and
    ''' hearing_disposition.disposition_type in('A','B')", because Substring removes the last comma
    ''' before the closing bracket.
    ''' </summary>
    Private Function lossTypeWhereClause() As String
        Dim retval As String
        If rdoLossType.SelectedIndex = 0 Then Return String.Empty
        retval = " and hearing_disposition.disposition_type in("

        For Each item As System.Web.UI.WebControls.ListItem In Me.listLossType.Items
            If item.Selected = True Then
                retval += "'" & item.Value.Replace("'", "''") & "',"
            End If
        Next

        retval = retval.Substring(0, retval.Length - 1) + ")"

        Return retval

    End Function
    ''' <summary>
    ''' Builds the "criteria" table of name/value rows printed on the report: general conditions,
    ''' the inpatient note when the setting is "Y", the statuses and, for chosen loss types, their
    ''' texts.
    ''' </summary>
    Public Function criteria() As DataSet
        Dim rds As New DataSet
        Dim tablename As String = "criteria"
        Dim Settings_Status As String
        Dim included As String
        rds.Tables.Add(tablename)
        rds.Tables(tablename).Columns.Add("criteriaName", GetType(System.String))
        rds.Tables(tablename).Columns.Add("criteriaValue", GetType(System.String))
        ReportGeneralCondition1.GeneralConditionCriteria(rds)
        SpecificConditionCriteria(rds)
        Dim i As Boolean = False
        Settings_Status = sc.Facility.Settings.RequestSettingValue("Include_IP_Babies_in_Reports", sc.Facility.Id, sc.Facility.Id, Guid.Empty, sc.User.Id, i)
        If Settings_Status = "Y" Then
            HiTrack_4_Reports.ReportCommon.InsertIntoReportCriteria(rds, String.Empty, "Babies needing Inpatient screening are included.")
        End If
        'begin other criteria
        included = String.Empty
        If Me.chkOnlyIncludeConfirmed.Checked Then
            included += "Confirmed Losses, "
        End If
        If Me.chkIncludeNormal.Checked Then
            included += "Confirmed Normal, "
        End If
        If Me.chkIncludeSuspected.Checked Then
            included += "Suspected Losses, "
        End If
        ' The trailing ", " is cut off: Normal plus Suspected gives "Confirmed Normal, Suspected
        ' Losses".
        ReportCommon.InsertIntoReportCriteria(rds, "Included", included.Substring(0, included.Length - 2))

        If Me.rdoLossType.SelectedIndex = 1 Then

            Dim itemstext As String = String.Empty

            For Each item As System.Web.UI.WebControls.ListItem In Me.listLossType.Items
                If item.Selected = True Then
                    itemstext += item.Text + ", "
                End If

            Next
            itemstext = itemstext.Substring(0, itemstext.Length - 2)
            ReportCommon.InsertIntoReportCriteria(rds, "Included Loss Type(s)", itemstext)

        End If

        'end other criteria

        Return rds
    End Function
    ''' <summary>
    ''' A one-column "advCriteria" table whose description rows come from the extra condition grid.
    ''' </summary>
    Public Function advCriteria() As DataSet
        Dim rds As New DataSet
        Dim tablename As String = "advCriteria"
        rds.Tables.Add(tablename)
        rds.Tables(tablename).Columns.Add("criteriaDesc", GetType(System.String))


        ReportExtraConditionGrid1.ExtraConditionCriteria(rds)

        Return rds
    End Function
    ''' <summary>
    ''' Fired through hidConditionChange; when AdvRptCondition exists in session, both condition
    ''' controls refresh from it, and otherwise the grid removes its selected condition.
    ''' </summary>
    Private Sub btnConditionChange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConditionChange.Click
        'If 'new' in report condition page, just clean session data.
        If Not Session("AdvRptCondition") Is Nothing Then
            ReportGeneralCondition1.HandleConditionChanged()
            ReportExtraConditionGrid1.HandleConditionChanged()
        Else
            ReportExtraConditionGrid1.deleteSelectedCondition()
        End If
    End Sub

    Protected Sub rdoLossType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoLossType.SelectedIndexChanged
        ' The loss-type list is editable only while option index 1 (chosen loss types) is
        ' selected.
        listLossType.Enabled = Me.rdoLossType.SelectedIndex = 1
    End Sub
End Class
End Namespace
