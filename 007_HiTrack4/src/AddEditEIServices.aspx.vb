' Adds or edits one EI services enrollment row for the baby held in the session, in a popup
' window. On first load, Page_Load fills the three lists and reads EditMode from the query string
' into session. In edit mode, BindControl then copies the session row "EIServicesEditRow" into the
' controls. btnSave_Click writes the controls back into a row of the session dataset
' "HTBLEnrollment", checks the date and activities length, then merges or adds the row and calls
' Update. After a successful save it runs the protocol update, marks the baby list for reload and
' closes the window, refreshing the opener.
Imports HiTrack_4.Common
Imports HiTrack_4.DisplayMessage
Imports System

Public Class AddEditEIServices
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents TitleLbl As System.Web.UI.WebControls.Label

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object


    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ddlStatus As System.Web.UI.WebControls.DropDownList
    Protected WithEvents ddlService As System.Web.UI.WebControls.DropDownList
    Protected WithEvents txtActivities As System.Web.UI.WebControls.TextBox
    Protected WithEvents cbxPrivateEnrollment As System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents add_edit_facility As AddEditFacility
    Protected WithEvents lckEnrolledWith As Controls.LockableDDL
    Protected WithEvents calDateEnrolled As Controls.HTDateBox

    ''' <summary>
    ''' Session context, read again at the start of both Page_Load and btnSave_Click; the other
    ''' methods use it after Page_Load has set it.
    ''' </summary>
    Private sc As SessionContext


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Retrieve the session context.
        sc = Session("sessionContext")
        ' With no valid session the popup refreshes its opener and closes instead of rendering.
        If Not ValidateSessionForPopUp(False, sc, Response) Then
            CloseWindow()
            Exit Sub
        End If

        ' The lists and field values are filled only on first load, so postbacks keep what the
        ' user changed.
        If Not IsPostBack Then
            LoadEntryForm()

            ' EditMode comes from the query string only on first load and is kept in session for
            ' btnSave_Click. Here and on save only "Y" means edit; any other value adds a new row.
            Session("EditMode") = Request.QueryString("EditMode")
            If Session("EditMode") = "Y" Then
                TitleLbl.Text = "Edit EI Services Entry for " & Server.HtmlEncode(sc.Baby.Name)
                BindControl()
            Else
                TitleLbl.Text = "Add EI Services Entry for " & Server.HtmlEncode(sc.Baby.Name)
            End If
        End If

        ' The enrolled date is limited on every request to the baby's date of birth through today.
        calDateEnrolled.SetLimitStartRangeFromDate(sc.Baby.DOB)
        calDateEnrolled.SetLimitEndRangeFromDate(DateTime.Now.Date)

    End Sub

    ''' <summary>
    ''' Fills the enrolled-with person list for the session's facility, and the service and status
    ''' lists from code tables keyed by "code". Runs before BindControl, which selects values in
    ''' these lists.
    ''' </summary>
    Private Sub LoadEntryForm()
        Dim objFacility As New BusinessLayer.Facility(ConnectionString, sc.User.Name, sc.DatabaseTimeout)
        Dim ctCodes As New BusinessLayer.CodeTable(ConnectionString, sc.User.Name, sc.DatabaseTimeout)

        Me.lckEnrolledWith.DisplayMember = "name"
        Me.lckEnrolledWith.ValueMember = "id"
        lckEnrolledWith.DataSource = New BusinessLayer.PersonList().getPersonList(ConnectionString, sc.Facility.Id, "", "", "", False).Tables(0)
        ' The person list is shown unlocked, and locking cannot be switched on.
        lckEnrolledWith.Locked = False
        lckEnrolledWith.LockingAvailable = False

        Me.ddlService.DataTextField = "description"
        Me.ddlService.DataValueField = "code"
        Me.ddlService.DataSource = ctCodes.getCodeTableList("Service_Type").Tables(0)
        Me.ddlService.DataBind()

        Me.ddlStatus.DataTextField = "description"
        Me.ddlStatus.DataValueField = "code"
        Me.ddlStatus.DataSource = ctCodes.getCodeTableList("Enrollment_Status").Tables(0)
        Me.ddlStatus.DataBind()
    End Sub

    ''' <summary>
    ''' Copies the edited row into the controls. Any exception shows a popup with its message and
    ''' returns False; otherwise it returns True.
    ''' </summary>
    Private Function BindControl() As Boolean
        Dim status_date As Date = Date.Now

        Dim R As DataRow = Session("EIServicesEditRow")

        Try
            ' "with_party_id" must parse as a GUID; a null or malformed value throws and falls to
            ' the Catch.
            lckEnrolledWith.LockedValue = New Guid(R("with_party_id").ToString())
            lckEnrolledWith.LockedText = R("EnrolledWithName").ToString()
            lckEnrolledWith.SelectedValue = New Guid(R("with_party_id").ToString())

            status_date = R("date_enrolled")

            ' A held date outside the normal range triggers a warning and widens that end of the
            ' range. For example, DOB 2020-03-10 and enrolled 2020-03-01 warns and sets the start
            ' limit to 2020-03-01.
            If status_date.Date < sc.Baby.DOB.Date Then
                Common.PopupMessage(Response, "Warning: The Enrolled Date on this record is earlier than the baby's Date of Birth.")
                calDateEnrolled.SetLimitStartRangeFromDate(status_date)
            End If

            If status_date.Date > Date.Now.Date Then
                Common.PopupMessage(Response, "Warning: The Enrolled Date on this record is later than today's date.")
                calDateEnrolled.SetLimitEndRangeFromDate(status_date)
            End If

            calDateEnrolled.CalendarDate = status_date

            ' The lists offer only entries shown for new data entry; a held service or status they
            ' leave out is listed for this entry, so it is shown and Save keeps it.
            If ddlService.Items.FindByValue(R("service").ToString()) Is Nothing Then ddlService.Items.Add(New System.Web.UI.WebControls.ListItem(R("ServiceDesc").ToString(), R("service").ToString()))
            Me.ddlService.SelectedValue = R("service").ToString()
            Me.txtActivities.Text = R("activities").ToString()

            ' Both "y" and "Y" check the box; any other value, including null, leaves it
            ' unchecked.
            Me.cbxPrivateEnrollment.Checked = IIf(R("private_fund").ToString().ToUpper() = "Y", True, False)

            If ddlStatus.Items.FindByValue(R("status").ToString()) Is Nothing Then ddlStatus.Items.Add(New System.Web.UI.WebControls.ListItem(R("StatusDesc").ToString(), R("status").ToString()))
            Me.ddlStatus.SelectedValue = R("status").ToString()

        Catch ex As Exception
            Common.PopupMessage(Response, "An error occurred when binding the entry form." & vbLf & vbLf & _
                "Details: " & ex.Message)
            Return False
        End Try

        Return True
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Common.CloseWindow(Response)
    End Sub

    ''' <summary>
    ''' Saves the form into the session dataset and the database, then closes the popup.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Retrieve the session context.
        sc = Session("sessionContext")
        If Not ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' In edit mode, R is the session row itself, so the assignments below change it directly.
        Dim ds As BusinessLayer.EnrollmentDataSet = Session("HTBLEnrollment")
        Dim R As DataRow

        ' Only "Y" edits the session row in place; any other mode creates a row, with an id from
        ' ds.GetNewID().
        If Session("EditMode") <> "Y" Then
            ' NewRow only builds a row with the table's schema; it joins the table at Rows.Add
            ' below.
            R = ds.Tables(0).NewRow()
            R("id") = ds.GetNewID()

        Else
            R = Session("EIServicesEditRow")
        End If

        R("baby_id") = sc.Baby.Id
        ' Selected values are turned into GUIDs. These lines are outside the Try, so a non-GUID
        ' value throws out of the handler.
        R("with_party_id") = New Guid(lckEnrolledWith.SelectedValue.ToString())
        R("service") = New Guid(ddlService.SelectedValue.ToString())
        R("activities") = Me.txtActivities.Text
        R("status") = New Guid(ddlStatus.SelectedValue.ToString())
        R("change_user_id") = sc.User.Name

        ' The display names are stored beside the ids, taken from the items selected now.
        R("EnrolledWithName") = lckEnrolledWith.SelectedText
        R("StatusDesc") = ddlStatus.Items(ddlStatus.SelectedIndex).Text
        R("ServiceDesc") = ddlService.Items(ddlService.SelectedIndex).Text

        R("private_fund") = IIf(Me.cbxPrivateEnrollment.Checked = True, "Y", "N")

        ' status_date is cleared on every save, for both new and edited rows.
        R("status_date") = System.DBNull.Value

        ' An empty or partial date stops the save with a popup; only a full date is written to
        ' date_enrolled.
        If calDateEnrolled.IsEmpty() Then
            PopupMessage(Response, "Date Enrolled cannot be left blank!")
            Exit Sub
        Else
            If calDateEnrolled.IsFullDate() Then
                R("date_enrolled") = calDateEnrolled.CalendarDate
            Else
                PopupMessage(Response, "Date Enrolled is not a valid date!")
                Exit Sub
            End If
        End If


        ' Text over 500 characters is refused, and the message reports the length. For example,
        ' 512 characters gives "It is currently 512 characters long."
        If Me.txtActivities.Text.Length > 500 Then
            PopupMessage(Response, "Activities cannot be longer than 500 characters.\n\n" & _
                     "It is currently " & Me.txtActivities.Text.Length & " characters long.")
            Exit Sub
        End If

        Try
            If Session("EditMode") = "Y" Then
                ' Merge takes an array of rows, so the edited row is wrapped in a one-element
                ' array.
                Dim aryRow(0) As DataRow
                aryRow(0) = R
                ds.Merge(aryRow)
            Else
                ds.Tables(0).Rows.Add(R)
            End If
            ' Update runs after the merge or add, so the new or changed row is included. A failure
            ' shows its message and leaves the window open.
            ds.Update()

        Catch ex As Exception
            PopupMessage(Response, "An error occured when saving the record to the database.\n\nDetails: " & ex.Message)
            Exit Sub
        End Try


        Dim reached_good_state As Boolean
        ' Protocol state is recomputed after each successful save; the popup appears only when
        ' updateProtocol sets reached_good_state.
        Common.updateProtocol(Session, reached_good_state, True)
        If reached_good_state Then PopupMessage(Response, "This baby has been moved to " & sc.Baby.ProtocolState.StateName & "!")

        ' Reload the baby list so that any changes made here will be reflected in the baby list.
        sc.BabyList.ReloadBabyList = True

        ' Closing here refreshes the opener, so it shows the saved row.
        Me.CloseWindow()

    End Sub

    ''' <summary>
    ''' Refreshes the opener before closing this popup; used both after a save and when the session
    ''' is invalid.
    ''' </summary>
    Private Sub CloseWindow()
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub

End Class
