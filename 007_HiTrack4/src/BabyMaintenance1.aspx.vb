''' <summary>
''' Serves a tracking-history page for the baby held in the session's SessionContext. Page_Load
''' sends users with no context or no login to Login.aspx and stops users lacking "Baby"
''' authorization. On the first request it also tells the tracking status control to skip loading
''' data. The markup takes its title and style strings from the get functions. View state is kept in
''' Session instead of the page, and the status control is hidden whenever the transitions control
''' requests modal state.
''' </summary>
Public Class TrackingHstory
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents FileCabinet1 As HiTrack_4.Controls.FileCabinet
    Protected WithEvents babyFileFolder As HiTrack_4.FileFolder
    Protected WithEvents TSC As HiTrack_4.Controls.TrackingStatusControl
    Protected WithEvents Transitions1 As HiTrack_4.Controls.Transitions

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Passthru Code "
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sc As SessionContext

        sc = Session("sessionContext")
        If sc Is Nothing Then
            ' Redirect with True ends the response, so the authorization check below only runs
            ' with a context that exists and is logged in; msg differs between a missing and a
            ' logged-out context.
            Response.Redirect("Login.aspx?msg=to&from=Tracking", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=Tracking", True)
        End If
        ' Without Baby access a popup and a browser-back are written, then Response.End halts the
        ' page.
        If Not Common.authorized(sc.User, "Baby") Then
            Common.PopupMessage(Response, "You do not have access to Baby Tracking Options.")
            Common.browserBack(Response)
            Response.End()
        End If
        If Not IsPostBack Then
            'set this for the states page for performance: If we do not, the page requires cant load baby data code
            Me.TSC.SkipLoadData = True
        End If
    End Sub

    Function getPageTitle() As String
        Dim pageTitle As String = String.Empty
        ' Reads the name late-bound from the session object; a name "X" gives "Tracking History
        ' for X", an empty name plain "Tracking History".
        If Session.Item("sessionContext").Baby.Name <> "" Then
            pageTitle &= "Tracking History for " & Session.Item("sessionContext").Baby.Name & ""
        Else
            pageTitle += "Tracking History"
        End If
        Return pageTitle
    End Function
    Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Function getMessages() As String
        Return ""
    End Function
    Function getWidth() As String
        Return "width:62%;"
    End Function

#End Region

#Region " Page State "
    ' Page State Methods that use Session
    Private Sub Transitions1_ModalStateRequest(ByVal blnModal As Boolean) Handles Transitions1.ModalStateRequest
        TSC.Visible = Not blnModal
    End Sub

    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        ' View state is stored in Session under this key rather than sent to the browser, and the
        ' load override below returns the same entry.
        Session("TrackingHistory.aspx") = viewState
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Return Session("TrackingHistory.aspx")
    End Function
#End Region

    <System.CLSCompliant(False)> Protected WithEvents tsState As Microsoft.Web.UI.WebControls.TabStrip
    <System.CLSCompliant(False)> Protected WithEvents TabPages As Microsoft.Web.UI.WebControls.MultiPage
End Class
