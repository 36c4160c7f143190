Imports System.Web

Public Class EditGroup1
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
        'Put user code to initialize the page here
        Dim sessionCtxt As SessionContext = CType(Session("sessionContext"), SessionContext)

        ' Unlike the popup pages, this one redirects to Login.aspx. The msg value differs between
        ' a missing session and a logged-out one.
        If sessionCtxt Is Nothing Then
            ' Passing True ends the response, so the authorization check never sees a null
            ' sessionCtxt.
            Response.Redirect("Login.aspx?msg=to&from=EditUGP", True)
        Else
            If Not sessionCtxt.IsLoggedIn() Then Response.Redirect("Login.aspx?msg=lo&from=EditUGP", True)
        End If
        If (Not Common.authorized(sessionCtxt.User, "Administration")) Then
            Common.PopupMessage(Response, "You do not have access to User Groups.")
            Common.browserBack(Response)
            Response.End()
        End If

        ' Clears the selected baby and protocol state, so the session carries no baby context
        ' while groups are being maintained.
        sessionCtxt.Baby.Id = Guid.Empty
        sessionCtxt.Baby.Name = ""
        sessionCtxt.Baby.ProtocolState.StateId = Guid.Empty
        sessionCtxt.Baby.ProtocolState.StateName = ""
    End Sub

    Public Function getPageTitle() As String
        Return "<div style=""font-family:arial; font-size:18pt; font-weight:normal; text-align:center;"">Group Maintenance</div>"
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    ''' <summary>
    ''' Fixed pixel width, 75px wider than the user maintenance page.
    ''' </summary>
    Public Function getWidth() As String
        Return "width:725px;"
    End Function

End Class
