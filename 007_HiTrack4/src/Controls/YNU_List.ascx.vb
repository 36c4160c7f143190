Option Explicit On

Imports System.Web.UI.WebControls

Namespace Controls
	''' <summary>
	''' Shows one dropdown and details box per indicator row. The bound DataSet is kept in Session
	''' under the control ID plus "datasource".
	''' </summary>
	Public Class YNU_List
		Inherits System.Web.UI.UserControl
#Region " Web Form Designer Generated Code "

		'This call is required by the Web Form Designer.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

		End Sub

		'NOTE: The following placeholder declaration is required by the Web Form Designer.
		'Do not delete or move it.
		Private designerPlaceholderDeclaration As System.Object
		Protected WithEvents m_DataGrid As System.Web.UI.WebControls.DataGrid

		Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
		End Sub

#End Region

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			Me.SetupJavaScript()
		End Sub

		''' <summary>
		''' ReDim takes an upper bound, so the array has one more slot than there are rows. For 3
		''' items values(3) stays Nothing.
		''' </summary>
		Public Function SetValues(ByVal auto_gen_indicators As String, ByVal allow_changes As Boolean) As String()
			' set the answers based the datasource for the control
			Dim ds As DataSet = Me.ListDataSource
			Dim g As DataGrid = m_DataGrid
			Dim i As Integer
			Dim values() As String
			ReDim values(g.Items.Count())
			With g
				' Copy information from the answer to the proper cell and select the correct radio button
				For i = 0 To g.Items.Count() - 1
					' Grid item i is paired with table row i, so both must hold the same rows in
					' the same order.
					Dim row As DataRow = ds.Tables(0).Rows(i)
					' Index 1 depends on the control order in the cell template.
					Dim dropdownlist As DropDownList = CType(g.Items(i).Cells(0).Controls(1), DropDownList)
					dropdownlist.EnableViewState = True
					Dim tb As TextBox = CType(g.Items(i).Cells(2).Controls(1), TextBox)
					' Dropdown index 1 is Y (red), 2 is N (blue), and 0 is any other result
					' (black).
					If row.Item("result") = "Y" Then
						dropdownlist.SelectedIndex = 1
						g.Items(i).Cells(1).ForeColor = Drawing.Color.Red
					ElseIf row.Item("result") = "N" Then
						dropdownlist.SelectedIndex = 2
						g.Items(i).Cells(1).ForeColor = Drawing.Color.Blue
					Else
						dropdownlist.SelectedIndex = 0
						g.Items(i).Cells(1).ForeColor = Drawing.Color.Black
					End If
					values(i) = dropdownlist.SelectedItem.Value
					' set indicator details
					If row.Item("details") IsNot DBNull.Value Then
						tb.Text = CStr(row.Item("details"))
					End If
					' Later steps only disable the dropdown and never re-enable it, so any rule
					' that locks it wins.
					If row.Item("modifiable") = False Then
						dropdownlist.Enabled = False
					End If
					' if we are auto entering the results to WHO indicators do not allow the health professional to modify the results
					If auto_gen_indicators = "Y" Then
						If CType(row.Item("indicator_id"), Guid) = New Guid("A0C0BBB1-FA1C-4398-9230-045D3CE59605") OrElse _
								CType(row.Item("indicator_id"), Guid) = New Guid("A0C0BBB1-FA1C-4398-9230-045D3CE59602") Then
							dropdownlist.Enabled = False
						End If
					End If
					If Not allow_changes Then
						dropdownlist.Enabled = False
						tb.Enabled = False
					End If
					' Ensure that some change user is listed on the auto generated indicators
					If row.Item("change_user_id") Is DBNull.Value Then
						' This writes the current user's name into the DataSet row only. The grid
						' shows nothing of it.
						row.Item("change_user_id") = Session("sessionContext").User.Name
					End If

				Next
			End With
			Return values
		End Function
		Private Sub SetupJavaScript()
			' set onchange to execute the javascript necessary to ensure
			' the row color changes according to the result values
			Dim i As Integer
			Dim values() As String
			Dim g As DataGrid = Me.m_DataGrid
			ReDim values(g.Items.Count())
			With g
				For i = 0 To g.Items.Count() - 1
					Dim dropdownlist As DropDownList = CType(g.Items(i).Cells(0).Controls(1), DropDownList)
					' The row index i ties the client-side colour change to row i.
					dropdownlist.Attributes.Add("OnChange", "return colorlabelfield('" + dropdownlist.ClientID + "', " + i.ToString + ");")
				Next
			End With
		End Sub
		''' <summary>
		''' Writes every dropdown and text box back into the DataSet row with the same index. An
		''' empty box stores an empty string.
		''' </summary>
		Public Function GetValues() As String()
			' get the answers based the datasource for the control
			Dim ds As DataSet = Me.ListDataSource
			Dim g As DataGrid = Me.m_DataGrid
			Dim i As Integer
			Dim values() As String
			ReDim values(g.Items.Count())
			With g
				' Copy information from the answer to the proper cell and select the correct radio button
				For i = 0 To g.Items.Count() - 1
					Dim dropdownlist As DropDownList = CType(g.Items(i).Cells(0).Controls(1), DropDownList)
					ds.Tables(0).Rows(i).Item("result") = dropdownlist.SelectedItem.Value
					values(i) = dropdownlist.SelectedItem.Value
					Dim tb As TextBox = CType(g.Items(i).Cells(2).Controls(1), TextBox)
					ds.Tables(0).Rows(i).Item("details") = tb.Text
				Next
			End With
			Return values
		End Function
		Public Sub MarkAsSaved()
			' get the answers based the datasource for the control
			Dim ds As DataSet = Me.ListDataSource
			Dim g As DataGrid = Me.m_DataGrid
			Dim i As Integer
			With g
				' mark inserted rows as saved
				For i = 0 To g.Items.Count() - 1
					ds.Tables(0).Rows(i).Item("is_new") = False
				Next
			End With
		End Sub
		Public Property ListDataSource() As DataSet
			Get
				' DataSource is not kept across postbacks, so the Session copy stored by the
				' setter is used then. Controls with the same ID in one session share that copy.
				If Me.m_DataGrid.DataSource Is Nothing AndAlso Session(Me.ID + "datasource") IsNot Nothing Then
					Return CType(Session(Me.ID + "datasource"), DataSet)
				End If
				Return CType(Me.m_DataGrid.DataSource, DataSet)
			End Get
			Set(ByVal Value As DataSet)
				Session(Me.ID + "datasource") = Value
				Me.m_DataGrid.DataSource = Value
				' The setter binds at once, so SetValues and SetupJavaScript only see the rows
				' bound before they run.
				Me.m_DataGrid.DataBind()
			End Set
		End Property
		Public Sub UpdateClientScripts()
			Me.SetupJavaScript()
		End Sub
	End Class
End Namespace
