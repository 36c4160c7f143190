''' <summary>
''' Diagnostics page shown in a popup. Page_Load stops early when the popup session check fails. If
''' the user lacks the Diagnostics right, it shows a message, steps the browser back and ends the
''' response. The public functions supply strings for the page markup: a title that names the
''' current baby when that name is non-empty, fixed height and width styles, and an empty message
''' string.
''' </summary>
Public Class DxTests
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

        If (Not Common.ValidateSessionForPopUp(False, sessionCtxt, Response)) Then Exit Sub
        If (Not Common.authorized(sessionCtxt.User, "Diagnostics")) Then
            Common.PopupMessage(Response, "You do not have access to Diagnostics.")
            Common.browserBack(Response)
            Response.End()
        End If
    End Sub

    Public Function getPageTitle() As String
        Dim retVal As String = String.Empty
        If Session("sessionContext").Baby.Name <> "" Then
            retVal &= "Diagnostic Tests for " & Session("sessionContext").Baby.Name
        Else
            retVal += "Diagnostic Tests"
        End If
        Return retVal
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:95%;"
    End Function
End Class
