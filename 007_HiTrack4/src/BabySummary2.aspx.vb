' Guards the record overview page and supplies its title and layout strings. Page_Load redirects
' to Login.aspx with from=overviewmain when the session context is missing, the user is not logged
' in or usage has expired, and each case sends its own msg value. It then refuses users without
' the "Baby" right.
Imports HiTrack_4.BusinessLayer

Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Public Class BabySummary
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
        Dim oSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If oSessionContext Is Nothing Then
            Response.Redirect("Login.aspx?msg=to&from=overviewmain", True)
        Else
            If Not oSessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?from=overviewmain", True)
            End If

            If oSessionContext.UsageExpired Then
                Response.Redirect("Login.aspx?msg=ue&from=overviewmain", True)
            End If
        End If

        With oSessionContext
            ' On refusal the popup and browser-back output are written first, and then
            ' Response.End stops the request before any page content renders.
            If Not Common.authorized(.User, "Baby") Then
                Common.PopupMessage(Response, "You do not have access to Record Overview.")
                Common.browserBack(Response)
                Response.End()
            End If
        End With

    End Sub

    Public Function getPageTitle() As String
        Dim s As String = ""

        ' Session is read late-bound, so Baby.Name is resolved at run time, and an empty name
        ' falls back to "Record Overview".
        If Session("sessionContext").Baby.Name <> "" Then
            s &= "Overview for " & Session("sessionContext").Baby.Name
        Else
            s &= "Record Overview"
        End If

        Return s

    End Function
    Public Function getMainHeight() As String
        Return "height:100%;"
    End Function

    Public Function getMessages() As String
        Return ""
    End Function

    Public Function getWidth() As String
        ' A percentage width lets this page stretch with the window, unlike the fixed pixel widths
        ' of the letters and transfer pages.
        Return "width:95%;"
    End Function

End Class
