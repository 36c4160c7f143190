Imports HiTrack_4.BusinessLayer

Imports System.Data
Imports System.Data.SqlClient

''' <summary>
''' Record list page; it checks only the login and has no permission check.
''' </summary>
Public Class BabyList
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private BabyList1 As HiTrack_4.BusinessLayer.babyList
    Private BabyListDataSet1 As System.Data.DataSet

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
    End Sub

#End Region

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oSessionContext As SessionContext = CType(Session("sessionContext"), SessionContext)

        If oSessionContext Is Nothing Then
            ' Redirect with True ends the response, so the later checks never see a missing
            ' context. The msg value differs per failed check so the sign-in page can tell them
            ' apart.
            Response.Redirect("Login.aspx?msg=to&from=babylistmain", True)
        Else
            If Not oSessionContext.IsLoggedIn Then
                Response.Redirect("Login.aspx?from=babylistmain", True)
            End If

            If oSessionContext.UsageExpired Then
                Response.Redirect("Login.aspx?msg=ue&from=babylistmain", True)
            End If
        End If
    End Sub
End Class
