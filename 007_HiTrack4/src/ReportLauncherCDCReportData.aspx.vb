Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
''' <summary>
''' Selection criteria page for the CDC report. It sends visitors without a session or login to
''' Login.aspx and turns back users who lack the Reports right.
''' </summary>
Public Class ReportLauncherCDCReportData
    Inherits System.Web.UI.Page

    Protected WithEvents mainForm As HtmlForm
    Protected WithEvents mainContext As Controls.Context
    Protected WithEvents report_launcher As ReportLauncherCDCReportData1
    Protected WithEvents FileCabinet1 As Controls.FileCabinet

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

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
            ' Ending the response here stops userSession.User from being read below when the
            ' session is Nothing. from becomes "CDC-Report-Selection-Criteria".
            Response.Redirect("Login.aspx?msg=to&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        ElseIf Not userSession.IsLoggedIn Then
            Response.Redirect("Login.aspx?msg=lo&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        End If

        ' Reached only by logged-in sessions, because both redirects above end the response.
        If Not Common.authorized(userSession.User, "Reports") Then
            Common.PopupMessage(Me.Response, "You do not have access to Reports.")
            Common.browserBack(Me.Response)
            Response.End()
        End If

    End Sub

    Public Function getPageTitle() As String
        Return "CDC Report Selection Criteria"
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    ''' <summary>
    ''' At 900px this page is wider than the other report launchers.
    ''' </summary>
    Public Function getWidth() As String
        Return "width:900px;"
    End Function
End Class
