Public Class ShowAudiogram
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'Required method for Designer support - do not modify
    'the contents of this method with the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()


    End Sub

#End Region
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Response.Redirect with True ends the request, so sc is not Nothing past this check.
        Dim sc As SessionContext = Session("sessionContext")
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=ShowAudg", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=ShowAudg", True)
        End If

        ' The check runs on every request, postbacks included.
        If Not Authorized(sc.User, "Diagnostics") Then
            PopupMessage(Response, "You do not have access to Audiograms (Diagnostics).")
            browserBack(Response)
            Response.End()
        End If

    End Sub


    Public Function getPageTitle() As String
        Dim sPageTitle As String = String.Empty
        ' The name is read late-bound from the session object, not through sc; an empty name gives
        ' the plain title "Audiograms".
        If Session("sessionContext").Baby.Name <> "" Then
            sPageTitle &= "Audiograms for " & Session("sessionContext").Baby.Name
        Else
            sPageTitle &= "Audiograms"
        End If
        Return sPageTitle
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:675px;"
    End Function

End Class
