Option Explicit On
Option Strict On

''' <summary>
''' Amplification report criteria page. It requires a logged-in session and the "Reports" right.
''' </summary>
Public Class ReportLauncherAmplification
    Inherits System.Web.UI.Page
    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents FileCabinet1 As HiTrack_4.Controls.FileCabinet
    Protected WithEvents report_launcher As HiTrack_4.Controls.ReportLauncherAmplification
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        If ctx Is Nothing Then
            ' The "from" value comes from the page title with spaces replaced by hyphens, which
            ' gives "Amplification-Report-Selection-Criteria". Renaming the title changes what
            ' Login.aspx receives.
            Response.Redirect("Login.aspx?msg=to&from=" & getPageTitle().Replace(" ", "-"), True)
        ElseIf Not ctx.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=" & getPageTitle().Replace(" ", "-"), True)
        End If

        ' This is the same "Reports" right as the general report launcher.
        If Not Common.authorized(ctx.User, "Reports") Then
            Common.PopupMessage(Response, "You do not have access to Reports.")
            Common.browserBack(Response)
            Response.End()
        End If
    End Sub

    Public Function getPageTitle() As String
        ' The login redirects above also use this text.
        Return "Amplification Report Selection Criteria"
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:770px;"
    End Function

End Class
