Imports System.Web.UI.WebControls
Imports HiTrack_4_Reports

''' <summary>
''' The columns of a user defined report: the available elements and the chosen ones, at most
''' UserDefinedReportGenerator.MAX_ELEMENTS_TO_INCLUDE. An element marked "*" holds several values
''' per baby; the chosen rule takes the first or the most recent, shown as " (First)" or
''' " (Recent)" after its description. Every change raises SelectedItemsChanged.
''' </summary>
Public Class UserDefinedReportColumnDefinitions
    Inherits System.Web.UI.UserControl

    Public Event SelectedItemsChanged(ByVal SelectedItems As System.Data.DataTable)

    Private Function Generator() As UserDefinedReportGenerator
        Return CType(Session("UserDefinedReportGenerator"), UserDefinedReportGenerator)
    End Function

    ''' <summary>The chosen columns (id, description and the element's other columns), in report order.</summary>
    Public Function RetrieveSelectedItems() As DataTable
        Dim selected As DataTable = CType(Session("UDRSelectedColumns" & ClientID), DataTable)
        If selected Is Nothing Then
            selected = Generator().GetUserDefinedReportElements.Clone
            Session("UDRSelectedColumns" & ClientID) = selected
        End If
        Return selected
    End Function

    ''' <summary>Shows a saved report's columns.</summary>
    Public Sub InitializeElementSelectionPage(ByVal selected As DataTable)
        Session("UDRSelectedColumns" & ClientID) = selected.Copy
        RaiseEvent SelectedItemsChanged(RetrieveSelectedItems())
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsPostBack OrElse Generator() Is Nothing Then Exit Sub
        Session.Remove("UDRSelectedColumns" & ClientID)
        lstAvailable.Items.Clear()
        For Each r As DataRow In Generator().GetAvailableElementsDataTable.Rows
            lstAvailable.Items.Add(New ListItem(r("display_column").ToString, r("id").ToString))
        Next
    End Sub

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        If Generator() Is Nothing Then Exit Sub
        lstSelected.Items.Clear()
        For Each r As DataRow In RetrieveSelectedItems.Rows
            lstSelected.Items.Add(New ListItem(r("description").ToString, r("id").ToString))
        Next
    End Sub

    ''' <summary>
    ''' Adds the element id to selected with the rule's suffix when the element needs a rule; False
    ''' when the table is full or the id is unknown.
    ''' </summary>
    Public Shared Function AddColumn(ByVal available As DataTable, ByVal selected As DataTable, ByVal id As String, ByVal rule As String) As Boolean
        If selected.Rows.Count >= UserDefinedReportGenerator.MAX_ELEMENTS_TO_INCLUDE Then Return False
        Dim found() As DataRow = available.Select("id = '" & id.Replace("'", "''") & "'")
        If found.Length = 0 Then Return False
        Dim row As DataRow = selected.NewRow
        For Each col As DataColumn In selected.Columns
            If available.Columns.Contains(col.ColumnName) Then row(col.ColumnName) = found(0)(col.ColumnName)
        Next
        If available.Columns.Contains("requires_selection_rule") AndAlso found(0)("requires_selection_rule").ToString = "*" Then
            row("description") = found(0)("description").ToString & IIf(rule = "ASC", " (First)", " (Recent)")
        End If
        selected.Rows.Add(row)
        Return True
    End Function

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        lblMessage.Text = String.Empty
        If lstAvailable.SelectedItem Is Nothing Then Exit Sub
        If Not AddColumn(Generator().GetAvailableElementsDataTable, RetrieveSelectedItems, lstAvailable.SelectedValue, ddlSelectionRule.SelectedValue) Then
            lblMessage.Text = "A maximum of " & UserDefinedReportGenerator.MAX_ELEMENTS_TO_INCLUDE & " columns can be selected for this report."
            Exit Sub
        End If
        RaiseEvent SelectedItemsChanged(RetrieveSelectedItems())
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If lstSelected.SelectedIndex < 0 Then Exit Sub
        Dim selected As DataTable = RetrieveSelectedItems()
        If lstSelected.SelectedIndex < selected.Rows.Count Then selected.Rows.RemoveAt(lstSelected.SelectedIndex)
        RaiseEvent SelectedItemsChanged(selected)
    End Sub
End Class
