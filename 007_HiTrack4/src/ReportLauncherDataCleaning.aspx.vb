Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
''' <summary>
''' Selection criteria page shared by two data cleaning reports. The title is chosen from
''' Session("SelectedReportType").
''' </summary>
Public Class ReportLauncherDataCleaning
    Inherits System.Web.UI.Page

    Protected WithEvents mainForm As HtmlForm
    Protected WithEvents mainContext As Controls.Context
    Protected WithEvents report_launcher As Controls.ReportLauncherDataCleaning
    Protected WithEvents FileCabinet1 As Controls.FileCabinet

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList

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
        'Put user code to initialize the page here

        Dim userSession As SessionContext = Session("sessionContext")

        If userSession Is Nothing Then
            ' The title also reads Session, so an empty session gives
            ' from=Duplicate-Medical-Id-Report-Selection-Criteria.
            Response.Redirect("Login.aspx?msg=to&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        ElseIf Not userSession.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        End If

        ' Only logged-in sessions reach this check, since the redirects above end the response.
        If Not Common.authorized(userSession.User, "Reports") Then
            Common.PopupMessage(Me.Response, "You do not have access to Reports.")
            Common.browserBack(Me.Response)
            Response.End()
        End If

    End Sub

    Public Function getPageTitle() As String
        ' Keep this order. Index 0 or 1 picks the name, a missing value converts to 0, and any
        ' other number throws IndexOutOfRangeException.
        Dim titles() As String = {"Duplicate Medical Id", "Probable Duplicate"}
        Return titles(CInt(Session("SelectedReportType"))) + " Report Selection Criteria"
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        Return "width:600px;"
    End Function
End Class
