''' <summary>
''' Amplification editing page, which uses the same Diagnostics right as the diagnostic tests page.
''' </summary>
Public Class EditAmplification
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionCtxt As SessionContext = CType(Session("sessionContext"), SessionContext)

        ' Exit Sub on a failed session check keeps sessionCtxt.User from being read.
        If (Not Common.ValidateSessionForPopUp(False, sessionCtxt, Response)) Then Exit Sub
        If (Not Common.authorized(sessionCtxt.User, "Diagnostics")) Then
            Common.PopupMessage(Response, "You do not have access to Amplification (Diagnostics).")
            Common.browserBack(Response)
            Response.End()
        End If
    End Sub

End Class
