Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Imports HiTrack_4.Controls

''' <summary>
''' Session check for the provider popup. When it fails, the load stops and the page adds
''' nothing of its own to what PersonList1 renders.
''' </summary>
Public Class PersonList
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
        'Put user code to initialize the page here
        Dim sessionContext As HiTrack_4.SessionContext
        sessionContext = CType(Session("sessionContext"), SessionContext)

        If Not ValidateSessionForPopUp(False, sessionContext, Response) Then Exit Sub

    End Sub
End Class
