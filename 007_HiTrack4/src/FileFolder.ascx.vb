Imports System.Net.Mail
Imports System.Web.Mail
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data.SqlDbType
Imports HiTrack_4.BusinessLayer
Imports HiTrack_4.Common
Imports HiTrack_4.SessionContext


Public Class FileFolder
    Inherits System.Web.UI.UserControl
    Protected WithEvents short_baby_info As HtmlControls.HtmlGenericControl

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
        'Put user code to initialize the page here

        If Not (Session("ShowPopupMessage") Is Nothing) Then
            PopupMessage(Response, Session("ShowPopupMessage").ToString)
            Session.Remove("ShowPopupMessage")
        End If
    End Sub


    ''' <summary>
    ''' Returns "Y" only when a session exists, the user is logged in and the current facility is a
    ''' group. Every other case returns "N".
    ''' </summary>
    Function FacilityGroup() As String
        Dim context As SessionContext
        Dim value As Integer

        If Not Session Is Nothing Then
            context = CType(Session("sessionContext"), SessionContext)
            ' context.Facility is read only when this is 1, so a missing context never reaches it.
            value = IIf(context Is Nothing OrElse Not context.IsLoggedIn, 0, 1)
            If value Then
                If context.Facility.InstanceRepresentsAGroup Then
                    Return "Y"
                Else
                    Return "N"
                End If
            Else
                Return "N"
            End If
        Else
            Return "N"
        End If
    End Function
End Class
