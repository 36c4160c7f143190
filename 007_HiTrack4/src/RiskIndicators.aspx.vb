' Serves the JCIH risk indicator page for the baby held in the session context. Page_Load sends
' anyone without a logged-in context to the login page and turns away users who lack the "Baby"
' right. getPageTitle builds a title that names that baby. Option Strict Off is what lets
' getPageTitle reach Baby.Name through the untyped Session item by late binding.
Option Explicit On
Option Strict Off

Imports System.Data.SqlClient
Imports HiTrack_4_BL

Public Class RiskIndicators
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
    Protected WithEvents mainContext As Controls.Context
    Protected WithEvents risks As Controls.RiskIndicator
    Protected WithEvents FileCabinet1 As Controls.FileCabinet
    Protected WithEvents babyFileFolder As FileFolder
    Protected WithEvents ddlCodeTable As System.Web.UI.WebControls.DropDownList

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sessionContext As SessionContext = CType(Session.Item("sessionContext"), SessionContext)
        If sessionContext Is Nothing Then
            ' The from value is the fixed text "Risks", not the page title, because the title here
            ' changes with the baby's name.
            Response.Redirect("Login.aspx?msg=to&from=Risks", True)
        ElseIf Not sessionContext.IsLoggedIn() Then
            Response.Redirect("Login.aspx?msg=lo&from=Risks", True)
        End If
        ' Access is tied to the "Baby" right. Without it, the user gets a popup and a
        ' back-navigation script, and Response.End stops the page.
        If Not Common.authorized(sessionContext.User, "Baby") Then
            Common.PopupMessage(Response, "You do not have access to Risk Indicators.")
            Common.browserBack(Response)
            Response.End()
        End If
    End Sub

#Region "Page Attributes"
    Public Function getPageTitle() As String
        Dim text As String = String.Empty
        ' Name is read late-bound from the session on each call. With a name N the result is "JCIH
        ' Risk Indicators for N". With an empty name only the base text is returned.
        If Session.Item("sessionContext").Baby.Name <> "" Then
            text &= "JCIH Risk Indicators for " & Session.Item("sessionContext").Baby.Name
        Else
            text += "JCIH Risk Indicators"
        End If
        Return text
    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function
    Public Function getMessages() As String
        Return ""
    End Function
    Public Function getWidth() As String
        Return "width:700px;"
    End Function
#End Region

End Class
