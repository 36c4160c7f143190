''' <summary>
''' Criteria page for the screening results report. A visitor must pass the pop-up session check and
''' hold the Reports permission.
''' </summary>
Public Class ReportLauncherInp
    Inherits System.Web.UI.Page

#Region "Page events"

#Region " Web Form Designer Generated Code "

    '  NOTE: The following procedure is required by the Web Form Designer
    '  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        '  CODEGEN: This method call is required by the Web Form Designer
        '  Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    '---------------  Get state variables from session ----------' 
    Dim sessionContext As SessionContext = Session("sessionContext")
    '-------------------------------------------------------------'

    '------------  Validate the session (the user is logged in) -------------'
        If (Not ValidateSessionForPopUp(False, sessionContext, Response)) Then
            ' Leave as soon as the session check fails, so the permission check never reads User
            ' from a context that was not validated.
            Exit Sub
    End If

    '-------------------------  authorize  -------------------------------------'
    If Not authorized(sessionContext.User, New String() {"Reports"}) Then
            ' A user without the Reports permission gets a message and is sent back. Both calls
            ' receive the current Response, and the message call comes first.
            PopupMessage(Response, "You do not have access to Reports.")
            browserBack(Response)
            Response.End()
    End If

    End Sub

#End Region

#Region "Rendering - html output to browser"

    '----------------------------------------------------------------
    '   getPageTitle - page specific function
    '----------------------------------------------------------------
    Public Function getPageTitle() As String
        Return "Screening Results Report Selection Criteria"
    End Function
    '--------------------------------------------------------------------------
    '   getMainHeight - Return height definition for the main table element.
    '   note: the height is defined in this function because the height depends
    '   on other factors which are known only during the render phase
    '-----------------------------------------------------------------------------
    Public Function getMainHeight() As String
        ' This is a full CSS declaration with its semicolon, so it can go straight into a style
        ' attribute.
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:765px;"
    End Function

#End Region

End Class
