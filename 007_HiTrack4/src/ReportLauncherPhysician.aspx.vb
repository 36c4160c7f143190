''' <summary>
''' Criteria page for the physician report. It needs a session that is logged in and a user with the
''' Reports permission.
''' </summary>
Public Class ReportLauncherPhysician
    Inherits System.Web.UI.Page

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

        '--------------------------  Validate the session (the user is logged in) ----------------- '
        '   note:  to be sure that the user is logged in sessionContext is used instead of 
        '   userContext (if sessionContext does not exist it means that the user is not logged in)
        If sessionContext Is Nothing Then
            ' Passing True ends the response after the redirect, so the User lookup below is never
            ' reached without a session. The from value is the title with hyphens for spaces, e.g.
            ' "Physician-Report-Selection-Criteria".
            Response.Redirect("Login.aspx?msg=to&from=" & getPageTitle.Replace(" ", "-"), True)
        Else
            If Not sessionContext.IsLoggedIn Then
                ' A session that exists but is not logged in goes to the same page with msg=lo
                ' instead of msg=to, so the two cases arrive with different values.
                Response.Redirect("Login.aspx?msg=lo&from=" & getPageTitle.Replace(" ", "-"), True)
            End If
        End If
        '----------------------------------------------------------------------------------------- '

        '-------------------------  authorize  --------------------------------- '
        If Not authorized(sessionContext.User, New String() {"Reports"}) Then
            ' Both calls receive the current Response, and the message call comes first.
            PopupMessage(Response, "You do not have access to Reports.")
            browserBack(Response)
            Response.End()
        End If

    End Sub


#Region "Rendering - html output to browser"

    '----------------------------------------------------------------
    '   getPageTitle - page specific function
    '----------------------------------------------------------------
    Public Function getPageTitle() As String
        ' Changing this title also changes the from value sent to the login page above.
        Return "Physician Report Selection Criteria"
    End Function
    '--------------------------------------------------------------------------
    '   getMainHeight - Return height definition for the main table element.
    '   note: the height is defined in this function because the height depends
    '   on other factors which are known only during the render phase
    '-----------------------------------------------------------------------------
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:770px;"
    End Function

#End Region

End Class
