''' <summary>
''' Pop-up page hosting the report extra condition control. It requires the "Reports" right.
''' </summary>
Public Class ReportExtraCondition
    Inherits System.Web.UI.Page
    Protected WithEvents TitleLbl As System.Web.UI.WebControls.Label
    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents ReportExtraCondition1 As HiTrack_4.Controls.ReportExtraCondition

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
        Dim ctx As SessionContext = CType(Session("sessionContext"), SessionContext)
        ' This page uses the pop-up session check instead of the login redirects used by full
        ' pages.
        If Not Common.ValidateSessionForPopUp(False, ctx, Response) Then
            Exit Sub
        End If

        ' This is the same right the report launcher pages require.
        If Not Common.authorized(ctx.User, "Reports") Then
            Common.PopupMessage(Response, "You do not have access to Reports.")
            Common.browserBack(Response)
            Response.End()
        End If
    End Sub

End Class
