Imports System.Web.UI

Public Class AddEditProperties
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents add_edit_facility As HiTrack_4.AddEditFacility

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SessionContext As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, SessionContext, Response) Then Exit Sub
        If Not IsPostBack Then
            lblTitle.Text = "Notes" & IIf(SessionContext.Baby.Name = "", "", " for " & Server.HtmlEncode(SessionContext.Baby.Name))
            If SessionContext.Log_User_Views Then
                Try
                    SessionContext.Facility.ProtocolEngine.LogUserView(SessionContext.Baby.Id, "Notes", SessionContext.User.Name)
                Catch ex As Exception
                    PopupMessage(Response, "Could not log user view:" & ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim SessionContext As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, SessionContext, Response) Then Exit Sub
        CloseWindow(Response)
    End Sub

End Class
