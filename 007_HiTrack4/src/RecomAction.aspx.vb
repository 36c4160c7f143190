' Serves the recommended-action page for the baby held in the session. On load it redirects to
' login when the session context is missing or logged out, and stops users lacking the "Baby"
' right with a popup, a browser back and an ended response. The layout helpers return a fixed
' height and width, while the title is built from the session's baby name.
Option Explicit On 


Public Class RecomAction
    Inherits System.Web.UI.Page
    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents recomAction1 As HiTrack_4.Controls.RecomAction
    Protected WithEvents FileCabinet1 As HiTrack_4.Controls.FileCabinet
    Protected WithEvents babyFileFolder As FileFolder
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
        ' Redirect with True ends the response, so the authorization check only runs on a present,
        ' logged-in context.
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        If ctx Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=RecActionP", True)
        ElseIf Not ctx.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=RecActionP", True)
        End If

        If Not Common.authorized(ctx.User, "Baby") Then
            Common.PopupMessage(Response, "You do not have access to Recommended Actions (Baby).")
            Common.browserBack(Response)
            Response.End()
        End If

    End Sub

    Public Function getPageTitle() As String
        Dim ret As String = String.Empty

        ' Reads the baby name through late binding on the untyped session value, which compiles
        ' only because Option Strict is off in this file. With the name Ann the title becomes
        ' "Recommended Action for Ann"; an empty name gives just "Recommended Action".
        If Session("sessionContext").Baby.Name <> "" Then
            ret &= "Recommended Action for " & Session("sessionContext").Baby.Name
        Else
            ret = ret & "Recommended Action"
        End If
        Return ret

    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:420px;"
    End Function

End Class
