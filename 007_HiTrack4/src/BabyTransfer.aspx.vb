' Guards the baby transfer page. Page_Load redirects to Login.aspx with from=btransfermain when
' the session context is missing, the login is absent or usage has expired. It then shuts out
' users lacking the "Baby" right. The remaining functions return the page title and inline CSS
' strings.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.CustomExceptions

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Public Class b
    Inherits System.Web.UI.Page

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
        Dim oSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If oSessionContext Is Nothing Then
            ' With True, Redirect ends the request, so later checks and the With block run only
            ' for a present, logged-in, unexpired context.
            Response.Redirect("Login.aspx?msg=to&from=btransfermain", True)
        Else
            If Not oSessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?from=btransfermain", True)
            End If

            If oSessionContext.UsageExpired Then
                Response.Redirect("Login.aspx?msg=ue&from=btransfermain", True)
            End If
        End If

        With oSessionContext
            ' This checks the same "Baby" right the overview page uses. On refusal, Response.End
            ' ends the request after the popup and back step.
            If Not Common.authorized(.User, "Baby") Then
                Common.PopupMessage(Response, "You do not have access to Baby Transfer.")
                Common.browserBack(Response)
                Response.End()
            End If
        End With

    End Sub

    Public Function getPageTitle() As String
        Dim s As String = ""
        ' The baby is read from the shared session context on each call, so the title follows
        ' whichever baby the context holds when the page renders.
        If Session("sessionContext").Baby.Name <> "" Then
            s &= "Transfer for " & Session("sessionContext").Baby.Name
        Else
            s &= "Transfer Baby"
        End If

        Return s

    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        ' The fixed 420px width is narrower than the 705px letters page.
        Return "width:420px;"
    End Function

End Class
