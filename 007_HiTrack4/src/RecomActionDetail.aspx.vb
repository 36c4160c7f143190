' Runs a popup page that adds, edits or deletes a recommended action for the baby held in the
' session context. Page_Load checks the session and the user's rights and sets date limits. On
' first load it binds the dropdowns and fills the form according to the query-string mode; on
' postback it checks that the current baby has not changed. The mode, the record id and the baby
' id are kept in view state and session, keyed by the page's UniqueID, so the save handler can use
' them. Edit and delete read the row from a dataset cached in Session under "RecomActionDataSet1",
' while saving validates the dates, calls the business object, updates protocol state, refreshes
' the parent window and closes the popup.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer


Public Class RecomActionDetail
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Session context, read again on every load and on the save click; supplies the current user,
    ''' baby and facility.
    ''' </summary>
    Protected sc As SessionContext
    ''' <summary>
    ''' Business object, fetched on every Page_Load, which runs before the button click handlers, so
    ''' SaveData and BindDDls can use it.
    ''' </summary>
    Dim RecomAction1 As HiTrack_4.BusinessLayer.RecomAction

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub


    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' The session check comes first because every later step dereferences sc.User and sc.Baby.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub


        ' Each radio button calls the client-side script setResp with 'O' or 'P' when clicked.
        optOrganization.Attributes.Add("onclick", "setResp('O')")
        optPerson.Attributes.Add("onclick", "setResp('P')")

        RecomAction1 = Common.GetBLObject("RecomAction", Session)

        ' Response.End stops the request once the message and close script are written, so nothing
        ' below runs for an unauthorized user.
        If Not Common.authorized(sc.User, "Baby") Then
            Common.PopupMessage(Response, "You do not have access to Recommended Actions (Baby).")
            Common.CloseWindow(Response)
            Response.End()
        End If
        ' Both add modes, directAdd and new, are checked against add rights here.
        If (Request.QueryString("mode") = "directAdd" OrElse Request.QueryString("mode") = "new") And Not sc.User.AllowUserToAddRecords Then
            Common.PopupMessage(Response, "You do not have access rights to add new Recommended Actions.")
            Common.CloseWindow(Response)
            Response.End()
        End If
        ' The recommendation date is limited to DOB through today, while target and confirmed
        ' dates have only a lower bound at DOB; SaveData repeats these checks on the server.
        RecomDate.SetLimitStartRangeFromDate(sc.Baby.DOB)
        RecomDate.SetLimitEndRangeFromDate(Now.Date)
        TargetDate.SetLimitStartRangeFromDate(sc.Baby.DOB)
        ConfirmDate.SetLimitStartRangeFromDate(sc.Baby.DOB)


        ' Dropdowns are bound before the query-string setup because that setup assigns
        ' SelectedValue, which needs the items to be present.
        If Not IsPostBack Then
            BindDDls()
            SetupPopUpFromQueryString()
        Else
            ' Compares against the baby id stored at first load; if another window has since
            ' switched babies, the popup is closed. The message reuses lblBaby.Text, e.g. "Cannot
            ' Edit Recommended Action for ...".
            If Not sc.Baby.Id.Equals(Session("RecomBabyID" + UniqueID)) Then
                Common.PopupMessage(Response, "Cannot " & lblBaby.Text & "\nHITRACK has detected that the current baby has changed since you loaded this form.\nPlease locate the original baby and then return.")
                Common.CloseWindow(Response)
            End If
        End If
    End Sub

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lblBaby As System.Web.UI.WebControls.Label
    Protected WithEvents lckActionType As HiTrack_4.Controls.LockableDDL
    Protected WithEvents TargetDate As HiTrack_4.Controls.HTDateBox
    Protected WithEvents ConfirmDate As HiTrack_4.Controls.HTDateBox
    Protected WithEvents ddlStatus As System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtNotes As System.Web.UI.WebControls.TextBox
    Protected WithEvents optPerson As System.Web.UI.WebControls.RadioButton
    Protected WithEvents txtRespLastName As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtRespFirstName As System.Web.UI.WebControls.TextBox
    Protected WithEvents optOrganization As System.Web.UI.WebControls.RadioButton
    Protected WithEvents ddlRespOrg As HiTrack_4.Controls.LockableDDL
    Protected WithEvents txtMedLastName As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtMedFirstName As System.Web.UI.WebControls.TextBox
    Protected WithEvents RecomDate As HiTrack_4.Controls.HTDateBox
    Protected WithEvents btnApplySave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancelClose As System.Web.UI.WebControls.Button
    Protected WithEvents hidDirectAddError As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRespPersonID As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidMedPersonID As System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' Fills the form for modes "new", "directAdd", "edit" or "delete"; any other mode leaves the
    ''' fields as bound. For edit and delete, RecomId must be Guid text, or New Guid throws.
    ''' </summary>
    Private Sub SetupPopUpFromQueryString()

        Dim babyhelp As String
        ' Example: a baby named Smith gives " for Smith" (HTML-encoded); an empty name gives no
        ' suffix.
        babyhelp = IIf(sc.Baby.Name = "", "", " for " & Server.HtmlEncode(sc.Baby.Name))

        Dim sRecomId As String
        sRecomId = Request.QueryString("RecomId")
        ' Read back by the postback check in Page_Load and by btnApplySave_Click to detect a baby
        ' change.
        Session("RecomBabyID" + UniqueID) = sc.Baby.Id

        Select Case Request.QueryString("mode")
            Case "new", "directAdd"
                lblBaby.Text = "Add Recommended Action" & babyhelp
                RecomDate.CalendarDate = Now.Date
                ' Clears any record id left in view state so an add carries no id from earlier.
                If Not ViewState("RecomID" + UniqueID) Is Nothing Then ViewState.Remove("RecomID" + UniqueID)
                ' Preselects the status whose code is this Guid.
                Common.SetDDLIndexForValue(ddlStatus, New Guid("0E00BBBB-FA1C-4398-9230-045D3CE59605"), -1)
                optPerson.Checked = True
                optOrganization.Checked = False
            Case "edit"
                lblBaby.Text = "Edit Recommended Action" & babyhelp
                LoadValuesIntoFields(New Guid(sRecomId))
            Case "delete"
                lblBaby.Text = "Delete Recommended Action" & babyhelp
                LoadValuesIntoFields(New Guid(sRecomId))
        End Select

        ' SaveData switches on this view-state value, not the query string, so the mode chosen at
        ' first load governs the save.
        ViewState("RecMode") = Request.QueryString("mode")

        ' A direct add may preset the action type from the actionCode parameter; an empty value
        ' keeps the bound default.
        If Request.QueryString("mode") = "directAdd" Then
            Dim sActionCode = Request.QueryString("actionCode")
            If sActionCode <> "" Then lckActionType.SelectedValue = sActionCode
        End If

    End Sub


    ''' <summary>
    ''' Looks the record up in the first table of the session-cached dataset, which must already be
    ''' loaded; returns the first match, or Nothing when no row has this id.
    ''' </summary>
    Private Function GetRecActionRow(ByVal recom_id As Guid) As DataRow
        Dim recomActionDs As DataSet
        recomActionDs = Session("RecomActionDataSet1")
        Dim dr As DataRow
        ' The filter embeds the Guid text in quotes; Nothing is returned when the cached
        ' dataset has no matching row.
        Dim rows As DataRow() = recomActionDs.Tables(0).Select("recom_id='" & recom_id.ToString & "'")
        If rows.Length = 0 Then Return Nothing
        dr = rows(0)
        Return dr
    End Function


    ''' <summary>
    ''' Returns True after a delete or a save and False after a validation popup; the click handler
    ''' closes the window only on True. A delete returns before any field is read or checked.
    ''' </summary>
    Private Function SaveData() As Boolean

        Dim oldRecomActionRow As DataRow = Nothing
        Dim action_type_code As Guid

        Dim recom_id As Guid
        Dim confirm_date As Date
        Dim target_date As Date
        Dim bIsPerson As Boolean
        Dim status_code As Guid
        Dim recom_date As Date

        If Not ViewState("RecomID" + UniqueID) Is Nothing Then
            recom_id = DirectCast(ViewState("RecomID" + UniqueID), Guid)
            If ViewState("RecMode") = "delete" Then
                RecomAction1.deleteRecomAction(recom_id)
                Return True
            End If
        End If


        ' Both dropdown values must be Guid text, or New Guid throws.
        action_type_code = New Guid(lckActionType.SelectedValue.ToString)
        status_code = New Guid(ddlStatus.SelectedValue.ToString)
        txtNotes.Text = txtNotes.Text.Trim()

        ' Get Confirmed and Target Dates
        confirm_date = CType(IIf(ConfirmDate.IsEmpty, New DateTime(1900, 1, 1), ConfirmDate.CalendarDate), DateTime)
        ' 1900-01-01 marks an empty date box; the checks below skip it, and for target and
        ' confirmed dates it is passed on to the business object as-is.
        target_date = CType(IIf(TargetDate.IsEmpty, New DateTime(1900, 1, 1), TargetDate.CalendarDate), DateTime)
        recom_date = CType(IIf(RecomDate.IsEmpty, New DateTime(1900, 1, 1), RecomDate.CalendarDate), DateTime)

        ' Make sure Confirmed and Target are not before DOB (or blank)
        If Not confirm_date.Equals(New DateTime(1900, 1, 1)) AndAlso confirm_date.Date < sc.Baby.DOB Then
            Common.PopupMessage(Response, "Confirmed appointment date cannot be before the date of birth: " & sc.Baby.DOB.ToShortDateString)
            Return False
        End If
        If Not target_date.Equals(New DateTime(1900, 1, 1)) AndAlso target_date.Date < sc.Baby.DOB Then
            Common.PopupMessage(Response, "Target appointment date cannot be before the date of birth: " & sc.Baby.DOB.ToShortDateString)
            Return False
        End If
        ' Make sure recom_date is >= baby's DOB
        ' Make sure recom_date is <= now().date
        If Not recom_date.Equals(New DateTime(1900, 1, 1)) Then
            ' Example: with DOB 2020-03-10, a recommendation date of 2020-03-09 is rejected, while
            ' a blank one is rejected further down.
            If recom_date.Date < sc.Baby.DOB Then
                Common.PopupMessage(Response, "Recomended date cannot be before the date of birth: " & sc.Baby.DOB.ToShortDateString)
                Return False
            End If
            If recom_date.Date > Now.Date Then
                Common.PopupMessage(Response, "Recomended date cannot be a future date.")
                Return False
            End If
        Else
            Common.PopupMessage(Response, "Recomended date cannot be blank.")
            Return False
        End If

        ' Holds either the person id from the hidden field or the organization id from the
        ' dropdown, depending on which radio button is checked.
        Dim resp_org_id As Guid = Guid.Empty
        Dim med_person_id As Guid = Guid.Empty

        bIsPerson = optPerson.Checked

        If optPerson.Checked Then
            If hidRespPersonID.Value <> "" Then resp_org_id = New Guid(hidRespPersonID.Value)
        Else
            ' The "[blank]" entry has value Guid.Empty, which parses back to Guid.Empty, so
            ' choosing it leaves resp_org_id empty.
            If Not ddlRespOrg.SelectedValue.ToString.Equals(Guid.Empty) Then
                resp_org_id = New Guid(ddlRespOrg.SelectedValue.ToString)
            End If
        End If
        ' An empty hidden field means no medical person, and med_person_id stays Guid.Empty.
        If hidMedPersonID.Value <> "" Then med_person_id = New Guid(hidMedPersonID.Value)

        ' Switches on the mode saved at first load, not on the current query string.
        Select Case ViewState("RecMode")
            ' For a person, the organization argument after recom_date is Guid.Empty; for an
            ' organization, it repeats resp_org_id. The last four arguments are fixed values.
            Case "new", "directAdd"

                ' *** resp_org_id : where it is from could depend on whether it is a person or organization.
                RecomAction1.addRecomAction(sc.Baby.Id, sc.User.Id, action_type_code, lckActionType.SelectedText, target_date,
                                            confirm_date, status_code, ddlStatus.SelectedItem.Text, txtNotes.Text, bIsPerson, txtRespLastName.Text,
                                            txtRespFirstName.Text, resp_org_id, txtMedLastName.Text, txtMedFirstName.Text, med_person_id, recom_date, If(bIsPerson, Guid.Empty, resp_org_id), Guid.Empty, -1, -1, "")
            ' recom_id comes from view state, set only when LoadValuesIntoFields found the row;
            ' otherwise it keeps its default of Guid.Empty.
            Case "edit"
                ' *** resp_org_id : where it is from could depend on whether it is a person or organization.
                RecomAction1.editRecomAction(recom_id, sc.Baby.Id, sc.User.Id, action_type_code, lckActionType.SelectedText, target_date,
                                            confirm_date, status_code, ddlStatus.SelectedItem.Text, txtNotes.Text, bIsPerson, txtRespLastName.Text,
                                            txtRespFirstName.Text, resp_org_id, txtMedLastName.Text, txtMedFirstName.Text, med_person_id, recom_date, If(bIsPerson, Guid.Empty, resp_org_id), "")
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Only a found row stores RecomID in view state, which SaveData needs for delete and edit; if
    ''' no row matches, the fields stay as bound.
    ''' </summary>
    Private Sub LoadValuesIntoFields(ByVal recom_id As Guid)

        Dim dr As DataRow
        dr = GetRecActionRow(recom_id)
        If dr Is Nothing Then

        Else

            ViewState("RecomID" + UniqueID) = recom_id

            lckActionType.SelectedValue = dr("action_type_code").ToString
            ddlStatus.SelectedValue = dr("status_code").ToString
            txtNotes.Text = Common.NullValueString(dr, "description")
            If Not dr.IsNull("confirm_date") Then
                ConfirmDate.CalendarDate = CType(dr("confirm_date"), Date)
            End If
            ' The target date comes from the string column target_date_str, parsed by CDate using
            ' the current culture; an empty string leaves the box blank.
            If Not dr.IsNull("target_date_str") AndAlso (dr("target_date_str") <> "") Then
                TargetDate.CalendarDate = CDate(dr("target_date_str").ToString)
            End If

            If Not dr.IsNull("recom_date") Then
                RecomDate.CalendarDate = CDate(dr("recom_date"))
            End If

            ' Stores the raw column values, which may be DBNull, in session under keys tied to
            ' this page's UniqueID.
            Session("RecomID_RP" + UniqueID) = dr("resp_person_id")
            Session("RecomID_MP" + UniqueID) = dr("med_person_id")

            ' Hidden fields carry the ids through the postback so SaveData can rebuild the Guids;
            ' an empty string stands for none.
            If Not dr.IsNull("med_person_id") Then hidMedPersonID.Value = dr("med_person_id").ToString Else hidMedPersonID.Value = ""
            If Not dr.IsNull("resp_person_id") Then hidRespPersonID.Value = dr("resp_person_id").ToString Else hidRespPersonID.Value = ""

            If Not dr.IsNull("resp_person_id") Then  ' get resp stuff
                ' The radio buttons are set to match the stored kind, so SaveData reads the id
                ' back from the same source: the hidden field for a person, the dropdown for an
                ' organization.
                If dr("is_person") = "Y" Then   ' in table if is_person = Y, resp_person_id is person id in person table, if N resp. person id is org_id
                    txtRespFirstName.Text = Common.NullValueString(dr, "resp_person_FName")
                    txtRespLastName.Text = Common.NullValueString(dr, "resp_person_LName")
                    optPerson.Checked = True
                    optOrganization.Checked = False
                Else
                    ddlRespOrg.SelectedValue = dr("resp_person_id")
                    optOrganization.Checked = True
                    optPerson.Checked = False
                End If
            End If

            If Not dr.IsNull("med_person_id") Then  ' get medical stuff
                txtMedFirstName.Text = Common.NullValueString(dr, "med_person_FName")
                txtMedLastName.Text = Common.NullValueString(dr, "med_person_LName")
            End If


        End If
    End Sub

    ''' <summary>
    ''' One call returns a dataset with the tables RecomStatus, ActionType and RespOrg, which feed
    ''' the three dropdowns.
    ''' </summary>
    Private Sub BindDDls()
        Dim ds As DataSet
        ds = RecomAction1.getRecomActionDDL(sc.Facility.Id)
        ' Re-Instantiate Recom object using Pool
        RecomAction1 = Common.GetBLObject("RecomAction", Session)

        ddlStatus.DataValueField = "code"
        ddlStatus.DataTextField = "description"
        ddlStatus.DataSource = ds.Tables("RecomStatus")
        ddlStatus.DataBind()

        lckActionType.ValueMember = "code"
        lckActionType.DisplayMember = "description"
        lckActionType.DataSource = ds.Tables("ActionType")
        lckActionType.Locked = False
        lckActionType.DataBind()

        'resp_person_id points to person info in person_info table if is_person field is "Y" - otherwise points to org_id in org table.


        ' Respondant Org (units and individuals)
        Dim newRow As DataRow
        ' Appends a "[blank]" row with id Guid.Empty to the organization list and selects it, so
        ' no organization is chosen by default.
        newRow = ds.Tables("RespOrg").NewRow
        newRow("org_id") = Guid.Empty
        newRow("org_name") = "[blank]"
        ds.Tables("RespOrg").Rows.Add(newRow)

        ddlRespOrg.Locked = False
        ddlRespOrg.ValueMember = "org_id"
        ddlRespOrg.DisplayMember = "org_name"
        ddlRespOrg.DataSource = ds.Tables("RespOrg")
        ddlRespOrg.DataBind()
        ddlRespOrg.SelectedValue = Guid.Empty

    End Sub


    ''' <summary>
    ''' Rechecks the session and the baby before saving. If the baby changed since the form loaded,
    ''' nothing is saved, the parent is refreshed and the popup closes.
    ''' </summary>
    Private Sub btnApplySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplySave.Click
        sc = CType(Session("sessionContext"), SessionContext)
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then Exit Sub
        If Not sc.Baby.Id.Equals(Session("RecomBabyID" + UniqueID)) Then
            Common.PopupMessage(Response, "The selected baby has changed.")
            Common.RefreshParent(Response, "")
            Common.CloseWindow(Response)
            Exit Sub
        End If
        If SaveData() Then
            Dim movedState As Boolean = False
            ' updateProtocol receives movedState, and the message below is shown only if the call
            ' sets it to True.
            Common.updateProtocol(Session, movedState, True)
            If movedState Then Common.PopupMessage(Response, "This baby has been moved to " & sc.Baby.ProtocolState.StateName & "!")
            ' Flags the baby list for reload before the parent refresh. If SaveData returns False,
            ' the popup stays open showing its validation message.
            sc.BabyList.ReloadBabyList = True
            Common.RefreshParent(Response, "")
            Common.CloseWindow(Response)
        End If

    End Sub

    ''' <summary>
    ''' Saves nothing; it only refreshes the parent window and closes the popup.
    ''' </summary>
    Private Sub btnCancelClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelClose.Click
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub

End Class
