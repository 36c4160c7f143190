Public Class CreateOrEditAudiogram
	Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

	'This call is required by the Web Form Designer.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

	End Sub
	Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
	Protected WithEvents CreateOrEditAudiogram1 As Controls.CreateOrEditAudiogram

	'NOTE: The following placeholder declaration is required by the Web Form Designer.
	'Do not delete or move it.
	Private designerPlaceholderDeclaration As System.Object

	Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
		'CODEGEN: This method call is required by the Web Form Designer
		'Do not modify it using the code editor.
		InitializeComponent()
	End Sub

#End Region

	Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim sessionCtx As SessionContext = CType(Session("sessionContext"), SessionContext)
		Dim writeErrors As Boolean = False
		' When the session check fails, the rest of the load is skipped. Any response for that
		' case comes from ValidateSessionForPopUp.
		If Not Common.ValidateSessionForPopUp(writeErrors, sessionCtx, Response) Then
			Exit Sub
		End If
	End Sub

End Class
