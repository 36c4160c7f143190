' Lists the application's users in a grid and lets a logged-in user add, edit or delete them,
' change the selected user's password, and set how many days passwords last. Page_Load checks the
' session context and fetches the business object. On the first request it also binds the grid,
' clears the selection and loads the expiration setting. The grid's SelectedIndex holds the
' current selection, and the edit, delete and password actions read it, so their buttons are
' enabled only while a row is selected. Creating and editing hand the user id, group and a choice
' flag to EditUser.aspx through session values.
Imports System.Web.UI.WebControls

Namespace Controls
	Public Class UserMaint
		Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

		'This call is required by the Web Form Designer.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		End Sub
		Protected WithEvents btnNewUser As System.Web.UI.WebControls.Button
		Protected WithEvents btnEditUser As System.Web.UI.WebControls.Button
		Protected WithEvents btnChangePassword As System.Web.UI.WebControls.Button
		Protected WithEvents btnRemoveUser As System.Web.UI.WebControls.Button
		Protected WithEvents dgHTUsers As System.Web.UI.WebControls.DataGrid
		Protected WithEvents numPasswordExpiredDays As HiTrack_4.NumericUpDown
		Protected WithEvents btnSavePasswordExpiration As System.Web.UI.WebControls.Button


		'NOTE: The following placeholder declaration is required by the Web Form Designer.
		'Do not delete or move it.
		Private designerPlaceholderDeclaration As System.Object

		Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
		End Sub

#End Region

		Dim m_UserMaintainence As BusinessLayer.UserMaintainence
		Protected WithEvents lblError As System.Web.UI.WebControls.Label

		Private sc As SessionContext
		Private SelectNew As Boolean

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			sc = CType(Session("sessionContext"), SessionContext)
			If sc Is Nothing Then
				' Redirecting with True ends the response, so nothing below runs without a session
				' context.
				Response.Redirect("Login.aspx?msg=to&from=UserMaint", True)
			Else
				If Not sc.IsLoggedIn() Then
					Response.Redirect("Login.aspx?msg=lo&from=UserMaint", True)
				End If
			End If

			m_UserMaintainence = Common.GetBLObject("UserMaintainence", Session)

			If Not Page.IsPostBack Then
				'Notify the user of the impending delete of the selected item(s)
				Me.btnRemoveUser.Attributes.Add("onclick", "if(confirm('Do you really want to delete the selected item?')){}else{return false}")

				' BindDataSets ends in DefaultGrid, so the first view starts with no selection and
				' disabled buttons.
				Me.BindDataSets()
				' SelectNew is never assigned, so this stores its default False.
				Session.Add("choice", SelectNew)
				Dim settingFound = False
				Dim strPasswordExpires = sc.Facility.Settings.RequestSettingValue("Password_Expiration_Days", Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, settingFound)
				' CInt throws if the stored setting is not numeric.
				Me.numPasswordExpiredDays.Value = CInt(strPasswordExpires)
			End If
			' Re-syncs the buttons with the selection kept across postbacks.
			If Me.dgHTUsers.SelectedIndex > -1 Then
				Me.EnableModifyButtons(True)
			Else
				Me.EnableModifyButtons(False)
			End If
		End Sub

		Private Sub BindDataSets()

			Dim ds As DataSet = Nothing

			ds = m_UserMaintainence.HTUsers
			With Me.dgHTUsers
				.DataSource = ds
				.DataKeyField = "id"
				.DataMember = "HTUser"
				.DataBind()
			End With
			Me.DefaultGrid()

		End Sub




		Private Sub btnNewUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewUser.Click

			Session("choice") = True
			Session("UserId") = Nothing
			Response.Redirect("EditUser.aspx?PersonType=htu", False)
		End Sub

		Private Sub btnEditUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditUser.Click
			editUser(dgHTUsers.SelectedIndex)
		End Sub
		Private Sub editUser(ByVal idx As Integer)
			' Rows(idx) relies on the grid item index matching the HTUser row index.
			Session("UserId") = dgHTUsers.DataKeys(idx)
			Session("GroupId") = Me.m_UserMaintainence.HTUsers.Tables("HTUser").Rows(idx).Item("group_id")
			' False marks an edit for EditUser.aspx, while btnNewUser sets True and clears UserId.
			' Redirect with False lets the request finish.
			Session("choice") = False
			Response.Redirect("EditUser.aspx?PersonType=htu", False)
		End Sub

		Private Sub btnRemoveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveUser.Click
			Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)

			' Compares the logged-in user's Id with the selected row's key, so a user cannot
			' delete their own account.
			If sc.User.Id.Equals(dgHTUsers.DataKeys(dgHTUsers.SelectedIndex)) Then
				Common.PopupMessage(Response, "You cannot delete the user that you are currently using.")
			Else
				m_UserMaintainence.DeleteUser(dgHTUsers.DataKeys(dgHTUsers.SelectedIndex))

				' Rebinding shows the list without the deleted user and clears the selection.
				Me.BindDataSets()
			End If
		End Sub
		Private Sub EnableModifyButtons(ByVal Enable As Boolean)
			Me.btnChangePassword.Enabled = Enable
			Me.btnRemoveUser.Enabled = Enable
			Me.btnEditUser.Enabled = Enable

		End Sub

		Private Sub btnChangePassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePassword.Click
			Me.LaunchPasswordChangePopup()
		End Sub
		Private Sub LaunchPasswordChangePopup()
			Dim pcv As ChangePasswordVariables
			' DirectCast requires the grid key to be a Guid.
			Dim userId As Guid = DirectCast(dgHTUsers.DataKeys(dgHTUsers.SelectedIndex), Guid)
			Dim userName As String = Me.m_UserMaintainence.HTUsers.Tables("HTUser").Rows(dgHTUsers.SelectedIndex).Item("username")
			pcv = New ChangePasswordVariables(m_UserMaintainence, userName, userId, True)
			' The popup gets its data from this session entry, so the entry must be set before the
			' window opens.
			Session("ChangePasswordVariables") = pcv
			Common.PopupNamedWindow(Response, "Popups/PopupChangePassword.aspx", "height=350,width=575,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no,location=no", "", "ChangePassword")
		End Sub

		Private Sub dgHTUsers_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgHTUsers.ItemCommand

			' Clicking the selected row again deselects it. Clicking another row resets every icon
			' first, so one row at most shows as selected.
			If e.CommandSource.CommandName = "SEL" Then
				Dim diSelected As DataGridItem
				If dgHTUsers.SelectedIndex = e.Item.ItemIndex Then
					CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/User.gif"
					dgHTUsers.SelectedIndex = -1
					Me.EnableModifyButtons(False)
				Else
					For Each diSelected In dgHTUsers.Items
						CType(diSelected.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/User.gif"
					Next
					CType(e.Item.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/UserSelected.gif"
					dgHTUsers.SelectedIndex = e.Item.ItemIndex
					Me.EnableModifyButtons(True)
				End If
			ElseIf e.CommandSource.commandname = "Edit" Then
				' The Edit command opens the row directly, without selecting it.
				editUser(e.Item.ItemIndex)
			End If
		End Sub

		Private Sub DefaultGrid()
			Dim diSelected As DataGridItem
			For Each diSelected In Me.dgHTUsers.Items
				CType(diSelected.FindControl("ImgBtnSelect"), ImageButton).ImageUrl = "../../Images/User.gif"
			Next
			Me.dgHTUsers.SelectedIndex = -1
			Me.EnableModifyButtons(False)
		End Sub

		Private Sub btnSavePasswordExpiration_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSavePasswordExpiration.Click
			' Set this value to password expiration days setting at the facility level
			Dim expDays As Integer = Convert.ToInt16(numPasswordExpiredDays.Value)
			' The setting is identified by a fixed GUID at level "P". The day count is passed
			' twice as a string.
			Dim settingChanged = sc.Facility.Settings.AddorModifySetting("4415242A-BBBB-4398-9230-045D3CE5A815", "P", Guid.Empty, expDays.ToString(), expDays.ToString())
			' Both the add or modify call and SaveSettings must return True. If either fails,
			' control falls through to the error popup.
			If settingChanged Then
				settingChanged = sc.Facility.Settings.SaveSettings()
				If settingChanged Then
					Common.PopupMessage(Response, "Password Expiration settings were saved successfully!")
					Return
				End If
			End If
			Common.PopupMessage(Response, "An error occurred when saving Password Expiration settings.")
		End Sub

	End Class
End Namespace
