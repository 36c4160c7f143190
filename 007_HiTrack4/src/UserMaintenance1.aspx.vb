' Serves the user administration page hosting the user maintenance control, with the same login
' check, "Administration" authorization and clearing of the session's baby selection as the
' user-group page; the get functions supply its title, full height and a 600px width.
Imports HiTrack_4.Controls

Public Class UMaint
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents UserMaint1 As HiTrack_4.Controls.UserMaint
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
            Response.Redirect("Login.aspx?msg=to&from=UMaint", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=UMaint", True)
        End If
        ' A failed check writes a popup and a browser-back, then Response.End stops the request so
        ' the reset below never runs for an unauthorized user.
        If Not Common.authorized(sc.User, "Administration") Then
            Common.PopupMessage(Response, "You do not have access to Users.")
            Common.browserBack(Response)
            Response.End()
        End If
        ' Resets every baby field set here on each request, including postbacks: ids become
        ' Guid.Empty and names become empty strings.
        With sc
            .Baby.Id = Guid.Empty
            .Baby.Name = ""
            .Baby.ProtocolState.StateId = Guid.Empty
            .Baby.ProtocolState.StateName = ""
        End With
    End Sub
    Function getPageTitle() As String
        Return "User Maintenance"
    End Function
    Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Function getMessages() As String
        Return ""
    End Function
    Function getWidth() As String
        Return "width:600px;"
    End Function
#End Region

End Class
