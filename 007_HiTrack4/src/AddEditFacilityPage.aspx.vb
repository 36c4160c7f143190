Imports HiTrack_4.Common
Imports HiTrack_4.DisplayMessage

''' <summary>
''' Pop-up that hosts the AddEditFacility control and closes when its Save succeeds.
''' </summary>
Public Class AddEditFacilityPage
    Inherits System.Web.UI.Page


#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents TitleLbl As System.Web.UI.WebControls.Label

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
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents add_edit_facility As AddEditFacility


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Put user code to initialize the page here
        Dim sc As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' fmode is converted to a number: 0 gives the Add title, any other number Edit.
        If Request.QueryString("fmode") = 0 Then
            TitleLbl.Text = "Add Facility"
        Else
            TitleLbl.Text = "Edit Facility"
        End If

        Session("m_entry_type") = "Person"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Common.CloseWindow(Response)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sc As SessionContext = Session("sessionContext")
        If Not Common.ValidateSessionForPopUp(False, sc, Response) Then
            Exit Sub
        End If

        ' When Save returns False the window stays open so the entry can be corrected.
        Dim success As Boolean = Me.add_edit_facility.Save()

        If success Then
            Me.CloseWindow()
        End If
    End Sub

    Private Sub CloseWindow()
        ' Set before RefreshParent so the value is already in session when the parent reloads.
        Session("Setup_SelectedTab") = 3
        Common.RefreshParent(Response, "")
        Common.CloseWindow(Response)
    End Sub

End Class
