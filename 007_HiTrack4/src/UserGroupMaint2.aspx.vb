''' <summary>
''' Serves the user-group administration page, which hosts the user-group maintenance control.
''' Page_Load sends users without a session context or login to Login.aspx. It halts users lacking
''' "Administration" authorization with a popup and a browser-back. It then resets the session's
''' baby id, name and protocol state to empty values. The get functions give the markup a fixed
''' title and fixed style strings.
''' </summary>
Public Class UGM2
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents UserGroupMaint1 As HiTrack_4.Controls.UserGroupMaint
    Protected WithEvents FileCabinet1 As HiTrack_4.Controls.FileCabinet

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

#Region " Passthru Code "
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sc As SessionContext
        'Put user code to initialize the page here
        sc = Session("sessionContext")
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=UGM2", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=UGM2", True)
        End If
        ' Reached only after the redirects above, which end the response, so sc is non-null and
        ' logged in here.
        If Not Common.authorized(sc.User, "Administration") Then
            Common.PopupMessage(Response, "You do not have access to User Groups.")
            Common.browserBack(Response)
            Response.End()
        End If
        ' Runs on every request, postbacks included, clearing any baby chosen earlier in the
        ' session.
        With sc
            .Baby.Id = Guid.Empty
            .Baby.Name = ""
            .Baby.ProtocolState.StateId = Guid.Empty
            .Baby.ProtocolState.StateName = ""
        End With
    End Sub
    Function getPageTitle() As String
        Return "User Groups"
    End Function
    Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Function getMessages() As String
        Return ""
    End Function
    Function getWidth() As String
        Return "width:400px;"
    End Function
#End Region

End Class
