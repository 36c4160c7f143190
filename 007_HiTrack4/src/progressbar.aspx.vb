''' <summary>
''' Wait-message popup; it stops as soon as the session check fails.
''' </summary>
Public Class ProgressBar
    Inherits System.Web.UI.Page
    Protected SessionObject As System.Web.SessionState.HttpSessionState

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Validate the user is in session.  If not, close the popup
        '------------------------------------------------------------------
        Dim scSessionInfo As SessionContext = CType(Session("sessionContext"), SessionContext)

        If Common.ValidateSessionForPopUp(False, scSessionInfo, Response) = False Then Exit Sub

        'Setup the SessionObject
        'Anytime we decide to use a session object with this popup
        'we must declare - Protected SessionObject as system.web.sessionstate.httpsessionstate
        '---------------------------------------------------------------------------------
        SessionObject = Session

        ' The label is shown only when progresstitle is given; HtmlEncode makes markup in it
        ' display as text, e.g. "<b>" shows literally.
        If Not Request.QueryString("progresstitle") Is Nothing Then

            lblWaitMessage.Visible = True
            lblWaitMessage.Text = Server.HtmlEncode(Request.QueryString("progresstitle"))

        End If

    End Sub

End Class
