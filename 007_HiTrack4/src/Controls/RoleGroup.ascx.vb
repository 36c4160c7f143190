Imports System.Web.UI.WebControls

Namespace Controls
''' <summary>
''' One group of contact roles as a list of check boxes, one a row of the bound table (its
''' description, ticked when its "selected" column is "Y"). The host reads the boxes back from
''' DataGrid(), row for row.
''' </summary>
Public Class RoleGroup
    Inherits System.Web.UI.UserControl

    Private m_DataSource As Object

    Public Property DataSource() As Object
        Get
            Return m_DataSource
        End Get
        Set(ByVal Value As Object)
            m_DataSource = Value
        End Set
    End Property

    ''' <summary>The table of DataSource to show; kept across postbacks.</summary>
    Public Property DataMember() As String
        Get
            Return CStr(ViewState("DataMember"))
        End Get
        Set(ByVal Value As String)
            ViewState("DataMember") = Value
        End Set
    End Property

    Public Function DataGrid() As DataGrid
        Return dgRoles
    End Function

    Public Overrides Sub DataBind()
        dgRoles.DataSource = m_DataSource
        dgRoles.DataMember = DataMember
        dgRoles.DataBind()
    End Sub

    Private Sub dgRoles_ItemDataBound(ByVal sender As Object, ByVal e As DataGridItemEventArgs) Handles dgRoles.ItemDataBound
        If e.Item.ItemType <> ListItemType.Item AndAlso e.Item.ItemType <> ListItemType.AlternatingItem Then Exit Sub
        Dim row As DataRowView = CType(e.Item.DataItem, DataRowView)
        Dim chk As CheckBox = CType(e.Item.Cells(0).Controls(1), CheckBox)
        chk.Text = Server.HtmlEncode(row("description").ToString)
        chk.Checked = row("selected").ToString.ToUpper = "Y"
    End Sub
End Class
End Namespace
