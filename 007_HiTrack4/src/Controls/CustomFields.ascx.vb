Option Strict On
Imports HiTrack_4.BusinessLayer
Imports System.Diagnostics
Imports System.Web.UI.WebControls
Namespace Controls
	''' <summary>
	''' Grid of custom fields. One row is selected and then edited in a popup.
	''' </summary>
	Public Class CustomFields
		Inherits System.Web.UI.UserControl

		Protected WithEvents btnEdit As System.Web.UI.WebControls.Button
		Protected WithEvents dgCustomFields As System.Web.UI.WebControls.DataGrid
		Protected WithEvents hidRefresh As System.Web.UI.HtmlControls.HtmlInputHidden
		Protected WithEvents btnRefresh As System.Web.UI.WebControls.Button

		'''''''''''''''''''''''''''''''''''''''''''''''
		' Class variables
		'''''''''''''''''''''''''''''''''''''''''''''''

		Protected BLObjectPropertyName As ObjectPropertyName

		'''''''''''''''''''''''''''''''''''''''''''''''
		' Web Form Designer Generated Code
		'''''''''''''''''''''''''''''''''''''''''''''''

		'NOTE: The following placeholder declaration is required by the Web Form Designer.
		'Do not delete or move it.
		Private designerPlaceholderDeclaration As Object

		'This call is required by the Web Form Designer.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		End Sub

		Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()

		End Sub

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			' onpropertychange is an Internet Explorer event. Changing hidRefresh from script
			' posts back as a click on btnRefresh, which rebinds the grid.
			hidRefresh.Attributes.Add("onpropertychange", Page.ClientScript.GetPostBackEventReference(btnRefresh, String.Empty))

			' This is loaded on postbacks as well, because btnRefresh_Click needs it.
			BLObjectPropertyName = CType(GetBLObject("ObjPropertyName", Session), ObjectPropertyName)

			If Not IsPostBack Then
				RefreshDataGrid()
			End If

		End Sub

		Private Sub RefreshDataGrid()

			' Edit stays disabled until a row is selected. btnEdit_Click indexes DataKeys with
			' SelectedIndex, and -1 would throw.
			btnEdit.Enabled = False
			' This overwrites anything else stored under "dtCodeTableSource" in the session.
			Session.Item("dtCodeTableSource") = BLObjectPropertyName.GetObjectPropertyNameList
			dgCustomFields.DataSource = CType(Session.Item("dtCodeTableSource"), DataTable).DefaultView
			' btnEdit_Click casts this key to Guid, so the code column must hold Guid values.
			dgCustomFields.DataKeyField = "code"
			dgCustomFields.DataBind()

			' remove the current selection from the data grid
			dgCustomFields.SelectedIndex = -1

		End Sub

		Private Sub dgCustomFields_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles dgCustomFields.ItemCommand

			'handle the Select button click in the grid
			If e.CommandName = "SEL" Then

				' determine if previously selected or not
				If dgCustomFields.SelectedIndex = e.Item.ItemIndex Then
					' Clicking the row that is already selected clears the selection.
					CType(e.Item.FindControl("ImageBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
					' if the item was previously selected, remove selection
					dgCustomFields.SelectedIndex = -1
					btnEdit.Enabled = False
				Else
					' remove all images for each item in thr datagrid
					For Each item As DataGridItem In dgCustomFields.Items
						' Every item must contain ImageBtnSelect, or CType yields Nothing and
						' setting ImageUrl throws.
						CType(item.FindControl("ImageBtnSelect"), ImageButton).ImageUrl = "../../Images/Clipboard.gif"
					Next
					' if this item was not previously selected, select it
					CType(e.Item.FindControl("ImageBtnSelect"), ImageButton).ImageUrl = "../../Images/ClipboardSelected.gif"
					dgCustomFields.SelectedIndex = e.Item.ItemIndex
					btnEdit.Enabled = True
				End If

			End If

		End Sub

		Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

			' The Guid is sent in its default hyphenated form.
			PopupNamedWindow(Response, "CustomFieldsDetail.aspx", _
				"height=300,width=550,left=50,top=25,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no", _
				"mode=edit&code=" + CType(dgCustomFields.DataKeys.Item(dgCustomFields.SelectedIndex), Guid).ToString, _
				"CustomFieldEdit")

		End Sub

		Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

			RefreshDataGrid()

		End Sub

	End Class
End Namespace
