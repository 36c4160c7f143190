Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' The current baby's tracking status, its history, and a change of status through the facility's
''' protocol engine. With SkipLoadData the engine is not loaded with the baby again (the page's
''' transitions control has loaded it).
''' </summary>
Public Class TrackingStatusControl
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Set in Page_Load. PreRender checks it again because an unsigned-in request leaves it as
    ''' Nothing.
    ''' </summary>
    Private sc As SessionContext

    Public Property SkipLoadData() As Boolean
        Get
            ' CBool of a missing ViewState entry gives False, so by default the engine is loaded
            ' with the baby.
            Return CBool(ViewState("SkipLoadData"))
        End Get
        Set(ByVal Value As Boolean)
            ViewState("SkipLoadData") = Value
        End Set
    End Property

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sc = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.IsLoggedIn Then Exit Sub
        ' The status list and the default date of today are set only on the first request, so a
        ' user's choice survives postbacks.
        If Not IsPostBack Then
            Dim engine As BabyTransitions = sc.Facility.ProtocolEngine
            ddlTrackingStatus.DataSource = engine.GetTStatusDDL().Tables("Tracking_Status")
            ddlTrackingStatus.DataTextField = "description"
            ddlTrackingStatus.DataValueField = "code"
            ddlTrackingStatus.DataBind()
            txtStatusDate.Text = Date.Today.ToShortDateString
        End If
        ' The save button is re-enabled or disabled on every request, based on the edit right.
        btnSave.Enabled = sc.User.AllowUserToEditRecords()
    End Sub

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        ' PreRender runs after the click handlers, and does nothing when the control is hidden or
        ' the user is not logged in.
        If sc Is Nothing OrElse Not sc.IsLoggedIn OrElse Not Visible Then Exit Sub
        Dim engine As BabyTransitions = sc.Facility.ProtocolEngine
        ' Loads the current baby, its protocol state and its tracking status code into the shared
        ' engine, unless another control already did.
        If Not SkipLoadData Then engine.SetCurrentBaby(sc.Baby.Id, sc.Baby.ProtocolState.StateId, sc.Baby.TrackingStatus.TrackingStatusCode)
        lblCurrentStatus.Text = Server.HtmlEncode(sc.Baby.TrackingStatus.StatusDescription)
        Dim current As DataSet = engine.CurrentDataSet
        ' History is bound only when the engine's current data set has a Tracking_Status_History
        ' table. Otherwise the grid keeps its last binding.
        If current IsNot Nothing AndAlso current.Tables.Contains("Tracking_Status_History") Then
            dgStatusHistory.DataSource = current.Tables("Tracking_Status_History").DefaultView
            dgStatusHistory.DataBind()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The edit right is checked again on the server, not just through the disabled button.
        If Not sc.User.AllowUserToEditRecords() Then Exit Sub
        lblMessage.Text = String.Empty
        Dim occurred As Date
        ' The date must parse and must not be later than today. For example, tomorrow's date is
        ' rejected; today's is accepted.
        If Not Date.TryParse(txtStatusDate.Text, occurred) OrElse occurred > Date.Today Then
            lblMessage.Text = "Please enter the date of the change (not later than today)."
            Exit Sub
        End If
        ' The new status is compared with the current one by description text, not by code.
        If ddlTrackingStatus.SelectedItem Is Nothing OrElse ddlTrackingStatus.SelectedItem.Text = sc.Baby.TrackingStatus.StatusDescription Then
            lblMessage.Text = "Please choose a tracking status other than the current one."
            Exit Sub
        End If
        Dim engine As BabyTransitions = sc.Facility.ProtocolEngine
        Dim message As String = String.Empty
        Dim status As New TrackingStatusContext(ddlTrackingStatus.SelectedItem.Text, New Guid(ddlTrackingStatus.SelectedValue))
        ' On failure, ModifyBabyTrackingStatus fills message, which is shown below.
        If sc.Baby.ModifyBabyTrackingStatus(sc.Baby.TrackingStatus.TrackingStatusCode, status, engine, message, occurred, sc.Facility.Id, sc.Use_Current_Facility_For_Letters) Then
            sc.BabyList.ReloadBabyList = True
            ' Redirect with False lets the request finish normally. The query string reopens the
            ' list at the baby's new folder with the baby selected.
            Response.Redirect("MainPage.aspx?ListStateCode=" & sc.Baby.ProtocolState.StateId.ToString & "&ListStateName=" & Server.UrlEncode(sc.Baby.ProtocolState.StateName) & "&SelectedBaby=" & sc.Baby.Id.ToString, False)
        Else
            Common.PopupMessage(Response, "The tracking status could not be changed.\n\n" & message)
        End If
    End Sub
End Class
End Namespace
