' Shows the signed-in user and their facility, enables or greys out the navigation buttons
' according to the user's rights, and sends each click on to another page. Every handler reads the
' SessionContext stored in session under "sessionContext", so that item must be set before this
' control loads. If it is missing, the first use of it throws a NullReferenceException. Page_Load
' calls displayContextInfo first and then sets each button pair through authorized. A link button
' and its image button always go to the same page.
Imports HiTrack_4.BusinessLayer.Context

Namespace Controls
	Public Class Context
		Inherits System.Web.UI.UserControl

		Protected WithEvents lblFacility As System.Web.UI.WebControls.Label
		Protected WithEvents ddlFacility As System.Web.UI.WebControls.DropDownList
		Protected WithEvents lblLetters As System.Web.UI.WebControls.LinkButton
		Protected WithEvents btnLetters As System.Web.UI.WebControls.ImageButton
		Protected WithEvents lblReports As System.Web.UI.WebControls.LinkButton
		Protected WithEvents btnReports As System.Web.UI.WebControls.ImageButton
		Protected WithEvents lblMerge As System.Web.UI.WebControls.LinkButton
		Protected WithEvents btnMerge As System.Web.UI.WebControls.ImageButton
		Protected WithEvents lblTools As System.Web.UI.WebControls.LinkButton
		Protected WithEvents btnTools As System.Web.UI.WebControls.ImageButton
		Protected WithEvents lblSetup As System.Web.UI.WebControls.LinkButton
		Protected WithEvents btnSetup As System.Web.UI.WebControls.ImageButton
		Protected WithEvents btnLogout As System.Web.UI.WebControls.ImageButton
		Protected WithEvents lblUserName As System.Web.UI.WebControls.Label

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
			Dim sessionContext As SessionContext = CType(Session.Item("sessionContext"), SessionContext)

			' display the context info
			displayContextInfo()

			' determine which buttons should be enabled
			If authorized(sessionContext.User, "Letters") Then
				btnLetters.Enabled = True
				lblLetters.Enabled = True
				btnLetters.ImageUrl = "../../Graphics/letters.gif"
			Else
				btnLetters.Enabled = False
				lblLetters.Enabled = False
				btnLetters.ImageUrl = "../../Graphics/lettersGray.gif"
			End If

			' Each permission-controlled pair follows the same pattern: both controls get Enabled
			' set to the same value, and only the image button swaps to its grey picture.
			If authorized(sessionContext.User, "Reports") Then
				btnReports.Enabled = True
				lblReports.Enabled = True
				btnReports.ImageUrl = "../../Graphics/ReportButton.gif"
			Else
				btnReports.Enabled = False
				lblReports.Enabled = False
				btnReports.ImageUrl = "../../Graphics/ReportButtonGray.gif"
			End If

			' The merge button needs some special logic to set tooltips properly.  If the
			' button is enabled, the tooltip will display "Merge", otherwise if the button
			' is disabled because a group is selected, the tooltip will display "Select 
			' an Individual Facility to Merge".  If the button is disabled for any other 
			' reason, no tooltip will be set.
			If authorized(sessionContext.User, "Merge Data") Then
				btnMerge.Enabled = True
				btnMerge.ToolTip = "Merge"
				lblMerge.Enabled = True
				btnMerge.ImageUrl = "../../Graphics/import.gif"
			Else
				btnMerge.Enabled = False
				lblMerge.Enabled = False
				' If the merge right is missing for a reason other than a group being selected,
				' the tooltip keeps whatever value it already had.
				If sessionContext.Facility.InstanceRepresentsAGroup Then
					btnMerge.ToolTip = "Select an Individual Facility to Merge"
				End If
				btnMerge.ImageUrl = "../../Graphics/importGray.gif"
			End If

			If authorized(sessionContext.User, "Tools") Then
				btnTools.Enabled = True
				lblTools.Enabled = True
				btnTools.ImageUrl = "../../Graphics/ToolsIcon.gif"
			Else
				btnTools.Enabled = False
				lblTools.Enabled = False
				btnTools.ImageUrl = "../../Graphics/ToolsIconGray.gif"
			End If

			btnSetup.Enabled = True
			btnSetup.Enabled = True
			btnSetup.ImageUrl = "../../Graphics/Setup.gif"

			' Runs on every request, postbacks included, so the name always reflects the current
			' session user.
			lblUserName.Text = "User: " + sessionContext.User.Name

		End Sub

		Private Sub btnLogout_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnLogout.Click

			' This path is relative to the current page, while the other redirects are rooted.
			' Passing False lets the page lifecycle finish instead of aborting the request thread.
			Page.Response.Redirect("Login.aspx?msg=lo&from=Context", False)

		End Sub

		Private Sub ddlFacility_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ddlFacility.SelectedIndexChanged

			' The dropdown values come from the facility "Id" field. The Guid constructor throws a
			' FormatException if a value is not in GUID form.
			ChangeFacility(Session, New FacilityContext(New System.Guid(ddlFacility.SelectedItem.Value), ddlFacility.SelectedItem.Text))

			' The context is read again after ChangeFacility, which receives the session. The
			' branch below therefore works on whatever context that call leaves there.
			Dim sessionContext As SessionContext = CType(Session.Item("sessionContext"), SessionContext)

			If Not sessionContext.Facility.InstanceRepresentsAGroup Then
				If sessionContext.CurrentModule = HTModule.BabyList Then
					Response.Redirect("MainPage.aspx", False)
				Else
					' Request.Path has no query string, so the current module reloads without its
					' query parameters.
					Response.Redirect(Page.Request.Path, False)
				End If
			Else
				' if currently showing the baby list, switch to the "All Babies" baby list
				If sessionContext.CurrentModule = HTModule.BabyList Then
					' When a group is selected in the baby list, the user is sent to a fixed list
					' defined by these query values. Unlike the other redirects, True here ends
					' the response at once.
					Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=BBBBBBBB-FA1C-4398-9230-045D3CE59640&ListStateName=All_Babies&LoadList=N", True)
					' otherwise just reload the current module
				Else
					Response.Redirect(Page.Request.Path, False)
				End If

			End If

		End Sub

		Private Sub displayContextInfo()

			Dim sessionContext As SessionContext = CType(Session.Item("sessionContext"), SessionContext)

			' When the user has no facility list, the selector is hidden and nothing is bound.
			If IsNothing(sessionContext.User.Facilities) Then
				lblFacility.Visible = False
				ddlFacility.Visible = False
			Else
				' Binding happens only on the first load. On postbacks, view state keeps the items
				' and the user's selection, so rebinding here would reset a newly picked facility.
				If Not IsPostBack Then
					' populate the ddl with the list of facilities this user can access
					ddlFacility.DataTextField = "Name"
					ddlFacility.DataValueField = "Id"
					ddlFacility.DataSource = sessionContext.User.Facilities
					ddlFacility.DataBind()

					' select the user's current default facility, which filled into the context when initialized
					Dim foundMatch As Boolean = False
					Dim i As Int16
					' With zero facilities, max is -1, the loop never runs, and the popup reports
					' the missing facility. Int16 limits the list to 32767 entries.
					Dim max As Int16 = sessionContext.User.Facilities.Count - 1

					For i = 0 To max
						' Facilities are matched by Name, not Id. Because the dropdown was bound
						' from this same list, index i in the list is also index i in the
						' dropdown.
						If sessionContext.User.Facilities(i).Name = sessionContext.Facility.Name Then
							foundMatch = True
							Exit For
						End If
					Next i

					If foundMatch Then
						' Exit For leaves i at the matching index. For example, with facilities A,
						' B, C and current facility B, the loop stops at i = 1, so SelectedIndex
						' becomes 1.
						ddlFacility.SelectedIndex = i
					Else
						PopupMessage(Response, "could not locate: " + sessionContext.Facility.Name)
					End If
				End If

				lblFacility.Visible = True
				ddlFacility.Visible = True
			End If

		End Sub

		Private Sub btnMerge_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnMerge.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//MergeData.aspx", False)

		End Sub

		Private Sub btnTools_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnTools.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//Tools.aspx", False)

		End Sub

		Private Sub btnLetters_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnLetters.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//PrintQueue.aspx", False)

		End Sub

		Private Sub btnReports_Click(ByVal sender As Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnReports.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//ReportList.aspx", False)

		End Sub

		Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.Web.UI.ImageClickEventArgs) Handles btnSetup.Click
			' The tree path is written to session before leaving and overwrites any earlier value.
			' lblSetup_Click does the same thing, so the two entry points behave alike.
			Session.Item("PreviousSetupTreeSelection") = "SystemSettings_Root/SystemSettings_Users"
			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//Setup.aspx", False)
		End Sub

		Private Sub lblMerge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerge.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//MergeData.aspx", False)

		End Sub

		Private Sub lblTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTools.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//Tools.aspx", False)

		End Sub

		Private Sub lblLetters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLetters.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//PrintQueue.aspx", False)

		End Sub

		Private Sub lblReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReports.Click

			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//ReportList.aspx", False)

		End Sub

		Private Sub lblSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSetup.Click
			Session.Item("PreviousSetupTreeSelection") = "SystemSettings_Root/SystemSettings_Users"
			Page.Response.Redirect("/HiTrack_4/HiTrack_4_Web_PL//Setup.aspx", False)
		End Sub
	End Class
End Namespace
