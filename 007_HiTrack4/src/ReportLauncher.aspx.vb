' Hosts the report criteria page. On load it sends users without a live session to login, tagging
' the request with RLaunch as its origin, and turns away users lacking the "Reports" right with a
' popup, a browser back and an ended response. The remaining functions supply fixed title and
' style strings.
Option Explicit On
Option Strict On

Public Class ReportLauncher
    Inherits System.Web.UI.Page
    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents report_launcher As System.Web.UI.UserControl
    Protected WithEvents FileCabinet1 As HiTrack_4.Controls.FileCabinet
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList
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
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' Both redirects end the response, so ctx is non-null and logged in when authorization is
        ' checked; msg=to marks a missing session, msg=lo a logged-out one.
        If ctx Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=RLaunch", True)
        ElseIf Not ctx.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=RLaunch", True)
        End If

        If Not Common.authorized(ctx.User, "Reports") Then
            Common.PopupMessage(Response, "You do not have access to Reports.")
            Common.browserBack(Response)
            Response.End()
        End If


    End Sub

    Public Function getPageTitle() As String
        Return "Report Criteria"
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:600px;"
    End Function

End Class
