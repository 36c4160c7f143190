' Gates the baby letters page. Page_Load sends the user to Login.aspx when the session context is
' missing, the user is not logged in or usage has expired. It then stops users who lack the
' "Letters" right. The get functions return the title and inline CSS strings, and the page keeps
' its view state in Session.
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.CustomExceptions

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Public Class BabyLetters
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
        ' The context is shared across pages under "sessionContext"; the cast yields Nothing when
        ' that key is absent.
        Dim oSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If oSessionContext Is Nothing Then
            ' Passing True ends the response here, so the With block below never runs with a
            ' Nothing context.
            Response.Redirect("Login.aspx?msg=to&from=blettersmain", True)
        Else
            If Not oSessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?from=blettersmain", True)
            End If

            If oSessionContext.UsageExpired Then
                Response.Redirect("Login.aspx?msg=ue&from=blettersmain", True)
            End If
        End If

        With oSessionContext
            ' A refused user gets a popup and a browser-back response, and Response.End keeps the
            ' page from rendering.
            If Not Common.authorized(.User, "Letters") Then
                Common.PopupMessage(Response, "You do not have access to Baby Letters.")
                Common.browserBack(Response)
                Response.End()
            End If
        End With

    End Sub

    Public Function getPageTitle() As String
        Dim s As String = ""

        ' An empty baby name gives the generic title instead of a per-baby one.
        If Session("sessionContext").Baby.Name <> "" Then
            s &= "Letters for " & Session("sessionContext").Baby.Name
        Else
            s &= "Baby Letters"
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
        Return "width:705px;"
    End Function

    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        ' Both overrides use the key "BabyLetters.aspx", so state saved on one request is read
        ' back on the postback; with no saved entry the load returns Nothing.
        Session("BabyLetters.aspx") = viewState
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Return Session("BabyLetters.aspx")
    End Function
 

End Class
