' Guards a page for moving a baby to another stage and supplies its markup with a title and inline
' style strings. Page_Load requires a logged-in session context and then the "Baby" permission;
' the getters read that session or return fixed values.
Partial Public Class ManualTransition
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
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then
            ' Passing True ends the request, so later code only runs with a non-null, logged-in
            ' context; the msg value differs between a missing context and a logged-out one.
            Response.Redirect("Login.aspx?msg=to&from=ProtOv", True)
        Else
            If Not sc.IsLoggedIn() Then
                Response.Redirect("Login.aspx?msg=lo&from=ProtOv", True)
            End If
        End If

        If Not Common.authorized(sc.User, New String() {"Baby"}) Then
            Common.PopupMessage(Response, "You do not have access to Baby Tracking Options.")
            Common.browserBack(Response)
            ' Stops the page body from rendering after the popup and back navigation.
            Response.End()
        End If
    End Sub

    Public Function getPageTitle() As String
        Dim title As String = String.Empty

        ' Reads the session object late-bound; a name of "Ann" gives "Move Ann to a different
        ' stage."
        If Session("sessionContext").Baby.Name <> "" Then
            title += "Move " & Session("sessionContext").Baby.Name & " to a different stage."
        Else
            title += "Move baby to a different stage."
        End If

        Return title
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:62%;"
    End Function
End Class
