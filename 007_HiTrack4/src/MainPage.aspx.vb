Imports HiTrack_4.BusinessLayer
Public Class MainPage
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
        Dim sessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If sessionContext Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=MainPage", True)
        Else
            If Not sessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?msg=lo&from=MainPage")
            End If
        End If

        'remove (and verify) the login page message, if it exists
        If Not Session("loginpagemessage") Is Nothing Then
            Session.Remove("loginpagemessage")
        End If

        If Not IsPostBack Then
            'set menu context
            sessionContext.CurrentModule = HTModule.BabyList
        End If


    End Sub
    Public Function getPageTitle() As String
        Return "Baby List"
    End Function
    Public Function getMainHeight() As String
        'THIS HAS CHANGED FOR SKIN1 & SKINS WE DESIGN IN THE FUTURE

        Return "height:600px;"
    End Function
    Public Function getWidth() As String
        'THIS HAS CHANGED FOR SKIN1 & SKINS WE DESIGN IN THE FUTURE

        Return "width:725px;"
    End Function
    Protected Overrides Sub SavePageStateToPersistenceMedium(ByVal viewState As Object)
        Dim stateKey As String = "MainPage.aspx_" & System.Guid.NewGuid().ToString("N")
        ' Only the last ten states are kept, so the session does not grow with every visit.
        Dim stateKeys As Queue = CType(Session("MainPage.aspx_keys"), Queue)
        If stateKeys Is Nothing Then
            stateKeys = New Queue
            Session("MainPage.aspx_keys") = stateKeys
        End If
        stateKeys.Enqueue(stateKey)
        If stateKeys.Count > 10 Then Session.Remove(CStr(stateKeys.Dequeue()))
        Session(stateKey) = viewState
        RegisterHiddenField("__MAINPAGESTATEKEY", stateKey)
    End Sub
    Protected Overrides Function LoadPageStateFromPersistenceMedium() As Object
        Dim stateKey As String = Request.Form("__MAINPAGESTATEKEY")
        If stateKey Is Nothing Then
            Return Nothing
        End If
        Return Session(stateKey)
    End Function
End Class
