Imports HiTrack_4.BusinessLayer

Public Class HearingDisposition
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
            Response.Redirect("Login.aspx?msg=to&from=HDisp", True)
        Else
            If Not sessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?msg=lo&from=HDisp", True)
            End If
        End If

        If Not authorized(sessionContext.User, "Diagnostics") Then
            PopupMessage(Response, "You do not have access to Disposition (Diagnostics).")
            browserBack(Response)
            Response.End()
        End If

    End Sub
    Public Function getPageTitle() As String
        Dim pageTitle As String = String.Empty

        If Session("sessionContext").Baby.Name <> "" Then
            pageTitle &= "Hearing Disposition for " & Session("sessionContext").Baby.Name
        Else
            pageTitle &= "Hearing Disposition"
        End If

        Return pageTitle
    End Function
    Public Function getMainHeight() As String
        'we need 100% main height or we could get a verticle scrollbar

        Return "height:100%;"


    End Function
    Function getMessages() As String
        Return ""
    End Function
    Function getWidth() As String
        Return "width:600px;"

    End Function


End Class
