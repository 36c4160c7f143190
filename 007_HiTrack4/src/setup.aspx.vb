Public Class Setup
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
        ' Response.Redirect with True ends the request, so the code below only runs with a
        ' signed-in session context.
        Dim sc As SessionContext = Session("sessionContext")
        If sc Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=Setup", True)
        ElseIf Not sc.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=Setup", True)
        End If

        'First Time Visit
        If Not Page.IsPostBack Then
            ' The cleanup and module switch happen only on the first visit, not on postbacks.
            BLGarbageCollector(Session)
            sc.CurrentModule = HTModule.Setup
        End If
    End Sub

#Region " Setup User Interface Methods"
    Public Function getPageTitle() As String
        Return HiTrack_Setup.PageTitle
    End Function

    Public Function getMainHeight() As String
        Return "height:570px;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:700px;"
    End Function
#End Region

#Region "Setup Tab User Controls"
#End Region

#Region " Save/Load Events "

    ''' <summary>
    ''' View state is kept in the session under "Setup.aspx" instead of in the page, so one session
    ''' has a single copy, shared by every open Setup window.
    ''' </summary>
    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        Session("Setup.aspx") = viewState
    End Sub

    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Return Session("Setup.aspx")
    End Function

#End Region
End Class
