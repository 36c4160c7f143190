Option Explicit On

Imports System

''' <summary>
''' Pop-up that hosts the Equipment control; this page only checks the session and sets the title.
''' </summary>
Public Class AddEditEquipmentPage
    Inherits System.Web.UI.Page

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

    Protected WithEvents Form1 As System.Web.UI.HtmlControls.HtmlForm
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents equip As Equipment
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button
    Protected WithEvents add_edit_facility As AddEditFacility
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sc As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' The facility whose equipment is edited comes in the query string on every request.
        If Not IsNothing(Request.QueryString("fid")) Then equip.FacilityId = New Guid(Request.QueryString("fid"))

        If Not Me.IsPostBack Then
            ' The fn value is HTML-encoded so query text shows as plain text. It is appended only
            ' on first load, since the label keeps its text across postbacks.
            If Not IsNothing(Request.QueryString("fn")) Then
                Me.lblTitle.Text &= Server.HtmlEncode(Request.QueryString("fn"))
            End If

        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click, btnCancel.Click
        Common.CloseWindow(Response)
    End Sub
End Class
