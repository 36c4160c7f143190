Option Explicit On 

Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
Public Class UserGroupMaint
    Inherits System.Web.UI.UserControl

    Protected WithEvents btnNewGroup As System.Web.UI.WebControls.Button
    Protected WithEvents btnEditGroup As System.Web.UI.WebControls.Button
    Protected WithEvents btnRemoveGroup As System.Web.UI.WebControls.Button
    Protected WithEvents dgGroups As System.Web.UI.WebControls.DataGrid
    Protected WithEvents ImageButton1 As System.Web.UI.WebControls.ImageButton

    'Members
    Private m_UserMaintainence As UserMaintainence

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
        'Check to see if the user can log in
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing Then
            Response.Redirect("../Login.aspx?msg=to&from=UGM", True)
        Else
            If sc.IsLoggedIn = False Then
                Response.Redirect("../Login.aspx?msg=lo&from=UGM", True)
            End If
        End If

        'Get an instance of the UserMaintence Component
        m_UserMaintainence = CType(GetBLObject("UserMaintainence", Me.Session), UserMaintainence)

        If IsPostBack = False Then
            'Add the Attribute for Delete Confirmation
            Me.btnRemoveGroup.Attributes.Add("onclick", "if(confirm('Do you really want to delete the selected item?')){}else{return false}")

            'Bind the table
            BindUserGroupGrid()
        End If
    End Sub

    Public Sub EnableModifyButtons(ByVal Enable As Boolean)
        Me.btnEditGroup.Enabled = Enable
        Me.btnRemoveGroup.Enabled = Enable
    End Sub

    Private Sub btnNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGroup.Click
        Session("dsSelectedUsers0") = Nothing
        Session("UserGroup") = Nothing
        Response.Redirect("EditUserGroup.aspx", False)
    End Sub

    Private Sub btnEditGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGroup.Click
        Session("UserGroup") = Me.dgGroups.DataKeys(Me.dgGroups.SelectedIndex)
        Response.Redirect("EditUserGroup.aspx", False)
    End Sub

    Private Sub BindUserGroupGrid()
        Dim ds As DataSet
        ds = m_UserMaintainence.UserGroups

        With dgGroups
            .DataSource = ds
            .DataMember = "procUserGroupList"
            .DataKeyField = "id"

            .DataBind()

            'Reset Datagrid to No Row Selected On The Form
            .SelectedIndex = -1
        End With
    End Sub

    Private Sub dgGroups_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgGroups.ItemCommand
        If e.CommandSource.CommandName = "SEL" Then
            If dgGroups.SelectedIndex = e.Item.ItemIndex Then
                'Row was selected, so now unselect it
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/UserGroup.gif"

                'Reset the Modify Buttons to be unenabled because no row is selected
                EnableModifyButtons(False)

                'DeSelect Datagrid
                Me.dgGroups.SelectedIndex = -1
            Else
                'Row was not select, so now select it
                'First reset all the images to the nonselect state
                Dim di As DataGridItem
                For Each di In dgGroups.Items
                    CType(di.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/UserGroup.gif"
                Next

                'Now, select the row that was seleted
                CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/UserGroupSelected.gif"

                'Set the Modify Button to be enabled because a row has been selected
                EnableModifyButtons(True)

                'Select Datagrid
                Me.dgGroups.SelectedIndex = e.Item.ItemIndex
            End If
            Exit Sub
        End If

        'If the select button is not clicked, try a datagrid edit
        If e.CommandSource.commandname = "Edit" Then
            Session("UserGroup") = Me.dgGroups.DataKeys(e.Item.ItemIndex)
            Response.Redirect("EditUserGroup.aspx", False)
        End If
    End Sub

    Private Sub btnRemoveGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveGroup.Click
        m_UserMaintainence.DeleteUserGroup(CType(dgGroups.DataKeys(dgGroups.SelectedIndex), Guid))
        EnableModifyButtons(False)
        BindUserGroupGrid()
    End Sub

End Class
End Namespace
