' Serves the Reports page. Page_Load checks the session's login state and the user's "Reports"
' right on every request. Only on the first, non-postback request does it set Reports as the
' current module and run the business-layer cleanup. The getters return fixed strings for the
' title, height, messages and width.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient
Imports HiTrack_4_BL
Imports HiTrack_4_Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web

Public Class ReportList
    Inherits System.Web.UI.Page

#Region "Web Form Designer Generated Code"

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    Protected WithEvents mainForm As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents mainContext As HiTrack_4.Controls.Context
    Protected WithEvents report_list As Controls.ReportList
    Protected WithEvents FileCabinet1 As Controls.FileCabinet
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionContext As SessionContext = CType(Session.Item("sessionContext"), SessionContext)
        If sessionContext Is Nothing Then
            ' Passing True ends the response here. The from value is the title with spaces changed
            ' to hyphens, so "Reports" stays "Reports".
            Response.Redirect("Login.aspx?msg=to&from=" & getPageTitle.Replace(" ", "-"), True)
        ElseIf Not sessionContext.IsLoggedIn() Then
            Response.Redirect("Login.aspx?msg=lo&from=" & getPageTitle.Replace(" ", "-"), True)
        End If
        ' Without the "Reports" right, the user gets a popup and a back-navigation script, and
        ' Response.End stops the page.
        If Not Common.authorized(sessionContext.User, "Reports") Then
            Common.PopupMessage(Response, "You do not have access to Reports.")
            Common.browserBack(Response)
            Response.End()
        End If

        ' Skipped on postbacks, so the page's own controls don't reset the current module or
        ' repeat the cleanup.
        If Not IsPostBack Then
            sessionContext.CurrentModule = HTModule.Reports
            Common.BLGarbageCollector(Session, "")
        End If

    End Sub

#Region "Page Attributes"
    Public Function getPageTitle() As String
        Return "Reports"
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:1000px;"
    End Function
#End Region

End Class
