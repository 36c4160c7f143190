Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
''' <summary>
''' Selection criteria page for the Needing Evaluation report. Only signed-in users with the Reports
''' right get past Page_Load.
''' </summary>
Public Class ReportLauncherNeedDx
    Inherits System.Web.UI.Page

    Protected WithEvents mainForm As HtmlForm
    Protected WithEvents mainContext As Controls.Context
    Protected WithEvents report_launcher As Controls.ReportLauncherNeedDx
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
            ' Passing True ends the response, so the Reports check below never reads User from a
            ' Nothing session. The from value is the title with hyphens for spaces:
            ' "Needing-Evaluation-Report-Selection-Criteria".
            Response.Redirect("Login.aspx?msg=to&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        ElseIf Not userSession.IsLoggedIn Then
            ' A session that exists but is not logged in sends msg=lo instead of msg=to.
            Response.Redirect("Login.aspx?msg=lo&from=" + Me.getPageTitle.Replace(" ", "-"), True)
        End If

        If Not Common.authorized(userSession.User, "Reports") Then
            Common.PopupMessage(Me.Response, "You do not have access to Reports.")
            Common.browserBack(Me.Response)
            Response.End()
        End If

    End Sub

    Public Function getPageTitle() As String
        Return "Needing Evaluation Report Selection Criteria"
    End Function

    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    ''' <summary>
    ''' Returned as inline style text with its semicolon, like getMainHeight.
    ''' </summary>
    Public Function getWidth() As String
        Return "width:770px;"
    End Function
End Class
