' Serves the letter queue page: on each load it sends visitors without a live session to the login
' page, turns away users lacking the "Letters" right, and marks the session as being in the letter
' queue module. The page keeps its view state in the session rather than in the rendered page, so
' the save and load overrides below must agree on one session key. The get functions return fixed
' title, height, message and width strings.
Option Explicit On
Option Strict On

Public Class LetterPrint
    Inherits System.Web.UI.Page
    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents PrintQueue1 As HiTrack_4.Controls.PrintQueue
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

        ' The redirects pass True, so the response ends there and the authorization check below is
        ' only reached with a non-null, logged-in context; msg=to marks a missing session and
        ' msg=lo a logged-out one.
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        If ctx Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=FLetters", True)
        ElseIf Not ctx.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=FLetters", True)
        End If

        If Not Common.authorized(ctx.User, "Letters") Then
            Common.PopupMessage(Response, "You do not have access to Facility Letters.")
            Common.browserBack(Response)
            Response.End()
        End If

        ctx.CurrentModule = HTModule.LetterQueue

        If Not Page.IsPostBack Then
            Common.BLGarbageCollector(Session, "")
        End If

    End Sub

    Public Function getPageTitle() As String
        Return "Letter Queue"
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

    ''' <summary>
    ''' Paired with LoadPageStateFromPersistenceMedium: both use the same session key, so renaming
    ''' one without the other loses view state on postback.
    ''' </summary>
    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        ' Store viewState where it belongs
        Session("PrintQueue.aspx") = viewState
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        'retrieve and return viewState
        Return Session("PrintQueue.aspx")
    End Function

End Class
