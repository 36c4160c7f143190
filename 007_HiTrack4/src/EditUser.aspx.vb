Imports System.Web

Public Class EditUser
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
        Dim sessionCtxt As SessionContext = CType(Session("sessionContext"), SessionContext)

        'Put user code to initialize the page here
        If (Not Common.ValidateSessionForPopUp(False, sessionCtxt, Response)) Then Exit Sub
        ' Without the Administration right, the user sees a message and is sent back, and
        ' Response.End stops the page.
        If (Not Common.authorized(sessionCtxt.User, "Administration")) Then
            Common.PopupMessage(Response, "You do not have access to Users.")
            Common.browserBack(Response)
            Response.End()
        End If
        ' Clears the selected baby and protocol state, so the session carries no baby context
        ' while users are being maintained.
        sessionCtxt.Baby.Id = Guid.Empty
        sessionCtxt.Baby.Name = ""
        sessionCtxt.Baby.ProtocolState.StateId = Guid.Empty
        sessionCtxt.Baby.ProtocolState.StateName = ""
    End Sub

    ''' <summary>
    ''' Returns HTML markup, not plain text.
    ''' </summary>
    Public Function getPageTitle() As String
        Return "<div style=""font-family:arial; font-size:18pt; font-weight:normal; text-align:center;"">User Maintenance</div>"
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function
    ''' <summary>
    ''' Fixed pixel width, unlike the percentage widths on the diagnostics pages.
    ''' </summary>
    Public Function getWidth() As String
        Return "width:650px;"
    End Function
End Class
