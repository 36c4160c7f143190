Option Strict On
Option Explicit On 

Imports System.Data
Imports HiTrack_4.BusinessLayer


Namespace Controls
    Public Class EditUserGroup
        Inherits System.Web.UI.UserControl

        Protected WithEvents lblGroupName As System.Web.UI.WebControls.Label
        Protected WithEvents txtBoxGroupName As System.Web.UI.WebControls.TextBox
        Protected WithEvents btnSave As System.Web.UI.WebControls.Button
        Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
        Protected WithEvents lblWarning As System.Web.UI.WebControls.Label
        Protected WithEvents gbUserGroup As GroupBuilder
        Protected WithEvents gbAccessRights As GroupBuilder



        'Members
        Private m_UserMaintainence As UserMaintainence
        'End members

        'Current user session information
        Private sc As SessionContext

        <System.CLSCompliant(False)> Protected WithEvents tbUserGroup As Microsoft.Web.UI.WebControls.TabStrip
        <System.CLSCompliant(False)> Protected WithEvents MultiPage1 As Microsoft.Web.UI.WebControls.MultiPage
        <System.CLSCompliant(False)> Protected WithEvents Page1 As Microsoft.Web.UI.WebControls.PageView
        <System.CLSCompliant(False)> Protected WithEvents Page2 As Microsoft.Web.UI.WebControls.PageView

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
            ' Get the current session context.
            sc = CType(Session("sessionContext"), SessionContext)

            ' Check to see if the user has logged in and can get a valid session context.
            ' If not, then redirect them to the login page.
            If sc Is Nothing Then
                Response.Redirect("Login.aspx?msg=to&from=EditUG", True)
            Else
                If sc.IsLoggedIn = False Then
                    Response.Redirect("Login.aspx?msg=lo&from=EditUG", True)
                End If
            End If

            'Get an instance of the UserMaintainence Component
            m_UserMaintainence = CType(GetBLObject("UserMaintainence", Me.Session), UserMaintainence)


            'If the user is not being initialized then exit
            If IsPostBack = True Then Exit Sub

            'Initialize the user control
            If IsInSession(Session, "UserGroup") = True Then
                'Set ds to all fields of the selected group
                Dim ds As DataSet = m_UserMaintainence.UserGroup(CType(Session("UserGroup"), Guid))

                'Bind the group name to the text box
                txtBoxGroupName.Text = CType((ds.Tables("procUserGroupList").Rows(0)("description")), System.String)
                'f this is the administrator group:  set the text box to NOT enabled
                If IsAdminGroup() = True Then
                    txtBoxGroupName.Enabled = False
                End If
            End If

            'Call BindDataSets to fill the group builder
            BindDataSets()

        End Sub

        Public Sub BindDataSets()
            Dim dsRights As DataSet 'Holds all the access rights that the selected user group has selected
            Dim dsNotRights As DataSet 'Holds all the access rights that the selected user group has NOT selected

            'Create the data set
            Dim dsGroupMembers As DataSet = m_UserMaintainence.UserGroupHTUsers(CType(Session("UserGroup"), Guid))
            Dim dsNotGroupMembers As DataSet = m_UserMaintainence.NotUserGroupHTUsers(CType(Session("UserGroup"), Guid))
            dsRights = m_UserMaintainence.AccessRights(CType(Session("UserGroup"), Guid))
            dsNotRights = m_UserMaintainence.NotAccessRights(CType(Session("UserGroup"), Guid))


            'Populate the group builder list boxes, with UserGroup Assigned members in the 
            'left list box and UserGroup not assigned members in the right list box
            gbUserGroup.BindData(dsGroupMembers.Tables(0), dsNotGroupMembers.Tables(0), "username", "id", "Users In Group", "Users Not In Group", "Users", True, True)

            If Not IsAdminGroup() Then

                'Populates the group builder list boxes, with the assigned security rights
                'in the left list box and unassigned rights in the right list box
                gbAccessRights.BindData(dsRights.Tables(0), dsNotRights.Tables(0), "description", "id", "explanation", "Assigned Rights", "Unassigned Rights", "Rights", True, True)
            Else
                'This IS the admin group and cannot be changed
                gbAccessRights.BindData(dsRights.Tables(0), dsNotRights.Tables(0), "description", "id", "explanation", "Assigned Rights (view only)", "", "Rights", True, True)
                PopupMessage(Response, "Access rights cannot be changed for this built-in group.")
            End If
        End Sub

        Private Function IsAdminGroup() As Boolean
            ' Check if the user group being displayed in this control is the built-in admin group.
            If Session("UserGroup") Is Nothing = False Then
                Dim UserGroupId As Guid = CType(Session("UserGroup"), Guid)
                Dim AdminGroupId As New Guid("F18F29CE-A67B-4871-90E5-92620118DE17")

                'Check if the user group is the Administrator group.  This group has a
                'special group description and access rights, which can NOT be changed by the user.
                If UserGroupId.Equals(AdminGroupId) = True Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        End Function

        Private Function HasAdminRights(ByVal dtAccessRights As DataTable) As Boolean
            'Declare and initialize the AdminRightsId Guid
            Dim AdminRightsId As New Guid("fdd4487c-25f1-415a-87ca-92620119125e")

            'Search all the access rights that were selected for the given user group
            If dtAccessRights.Select("id = '" & AdminRightsId.ToString & "'").Length > 0 Then
                Return True
            Else
                Return False
            End If
        End Function

        Private Function CurrentUserInGroup(ByRef dtInGroup As DataTable) As Boolean
            'Return the result of searching the passed in dataTable for the 
            'current user
            Return (dtInGroup.Select("id='" & sc.User.Id.ToString & "'").Length > 0)
        End Function

        Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            ' Redirect to the setup page.
            Response.Redirect("Setup.aspx", False)
        End Sub

        Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
            'Declare Variables
            Dim UserId As Guid
            Dim AccessRightId As Guid
            Dim UserGroupId As Guid
            Dim ds As DataSet
            Dim dtAccessRightsSelected As New DataTable 'Holds all the access rights selected by the user on this form
            Dim dtUsersIn As DataTable 'Hold list of users that are to be assigned to this group
            Dim dtAccessRights As New DataTable 'Holds all the access rights not selected by the user on this form
            dtUsersIn = New DataTable
            Dim dtUsersOut As New DataTable 'Holds list of users that are to be removed from this group

            'Get the dataTables off of the GroupBuilder secion
            gbUserGroup.RetrieveData(dtUsersIn, dtUsersOut)
            gbAccessRights.RetrieveData(dtAccessRightsSelected, dtAccessRights)

            'Check if the groupName text box is empty
            If txtBoxGroupName.Text <> "" Then

                'Check if the current user group includes the administration access right with out 
                'adding the current user to the administration group
                If HasAdminRights(dtAccessRightsSelected) = False AndAlso CurrentUserInGroup(dtUsersIn) = True AndAlso IsAdminGroup() = False Then
                    PopupMessage(Response, "Administration rights cannot be removed from the current User.  Only an Administrator from a different User Group can remove these administration rights.  Changes have not been saved.")
                    Exit Sub
                End If

                ' If the current user is removed from the group, then check if 
                ' there will still be user users in the user group with administration privileges.
                If CurrentUserInGroup(dtUsersOut) Then
                    ds = m_UserMaintainence.UserGroupHTUsers(CType(Session("UserGroup"), Guid))
                    If ds.Tables(0).Select("id='" & sc.User.Id.ToString & "'").Length > 0 Then
                        PopupMessage(Response, "The current user needs to be in a group with Administration rights!  Changes have not been saved.")
                        Exit Sub
                    End If
                End If

                'Determine if we are updating an existing user group or creating a new one
                If IsInSession(Session, "UserGroup") Then
                    'This is an existing group, update the group
                    m_UserMaintainence.ChangeUserGroupDescription(CType(Session("UserGroup"), Guid), txtBoxGroupName.Text)
                    ' Get the user group id for the user group being changed.
                    UserGroupId = CType(Session("UserGroup"), Guid)
                Else
                    ' Create a new user group.
                    UserGroupId = m_UserMaintainence.CreateUserGroup(txtBoxGroupName.Text)
                End If

                'Only make access rights changes if the user group in not the administrator group.
                If Not IsAdminGroup() Then
                    Dim i As Long

                    ' Loop through the selected users and add the selected access rights to the user group.
                    ' Ignore access rights that already exist in this user group.
                    For i = 0 To dtAccessRightsSelected.Rows.Count - 1
                        AccessRightId = CType(dtAccessRightsSelected.Rows(CInt(i))("id"), Guid)
                        If m_UserMaintainence.UserGroupPossessesAccessRight(UserGroupId, AccessRightId) = False Then
                            m_UserMaintainence.AddAccessRightToUserGroup(UserGroupId, AccessRightId)
                        End If
                    Next

                    ' Loop though the unselected access rights and remove them from the user group.
                    ' Ignore any access rights that aren't in the user group to begin with.
                    For i = 0 To dtAccessRights.Rows.Count - 1
                        AccessRightId = CType(dtAccessRights.Rows(CInt(i))("id"), Guid)
                        If m_UserMaintainence.UserGroupPossessesAccessRight(UserGroupId, AccessRightId) = True Then
                            m_UserMaintainence.RemoveAccessRightFromUserGroup(UserGroupId, AccessRightId)
                        End If
                    Next
                Else
                    If dtAccessRights.Rows.Count <> 0 Then
                        PopupMessage(Response, "Access rights cannot be changed for this built-in group.")
                    End If
                End If

                Dim j As Long

                ' Loop through the datatable of users to be added to this group
                ' and add them with our reference to m_UserMaintainence

                For j = 0 To dtUsersIn.Rows.Count - 1
                    UserId = CType(dtUsersIn.Rows(CInt(j))("id"), Guid)
                    If m_UserMaintainence.HTUserInUserGroup(UserId, UserGroupId) = False Then
                        m_UserMaintainence.AddHTUserToUserGroup(UserId, UserGroupId)
                    End If
                Next

                ' Loop through the datatable that holds those users being removed from this group
                ' and remve them with reference to m_UserMaintainence
                For j = 0 To dtUsersOut.Rows.Count - 1
                    UserId = CType(dtUsersOut.Rows(CInt(j))("id"), Guid)
                    If m_UserMaintainence.HTUserInUserGroup(UserId, UserGroupId) = True Then
                        m_UserMaintainence.RemoveHTUserFromUserGroup(UserId, UserGroupId)
                    End If
                Next

                ' Reload the access rights for this user in case the user has changed their
                ' own user group - this could add or remove access rights to them.
                Dim Login As BusinessLayer.Login = CType(GetBLObject("Login", Me.Session), BusinessLayer.Login)
                sc.User.LoadAccessRights(Login)

                PopupMessage(Response, "Save Complete.  Note: Users can only be associated with one user group.")
                Session("Setup_SelectedTab") = 2
                Response.Redirect("Setup.aspx", False)
            Else
                PopupMessage(Response, "You must enter a Group Name.")
            End If
        End Sub


    End Class

End Namespace
