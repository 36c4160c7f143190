Imports System.Web.UI.WebControls
Imports HiTrack_4.BusinessLayer

Namespace Controls
''' <summary>
''' The current baby's contacts, primary contact first. A name opens the contact pop-up for it;
''' Add Contact opens it empty.
''' </summary>
Public Class ContactList
    Inherits System.Web.UI.UserControl

    Private Const CONTACT_POPUP As String = "Popups/AddEditContact.aspx"

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender
        Dim sc As SessionContext = CType(Session("sessionContext"), SessionContext)
        If sc Is Nothing OrElse Not sc.Baby.isSet OrElse sc.Baby.Id.Equals(Guid.Empty) Then
            ' A baby not yet saved has no contacts.
            dgContacts.Visible = False
            btnAddContact.Visible = False
            Exit Sub
        End If
        Dim contacts As New Contacts(Common.ConnectionString, sc.Baby.Id, "B", "A")
        contacts.SetSessionVariables(sc.User.Name, sc.DatabaseTimeout)
        contacts.LoadData()
        dgContacts.DataSource = contacts.SelectDistinctContactsForParty()
        dgContacts.DataBind()
        dgContacts.Visible = True
        ' As the baby's Save: a contact is added with Add New Records and changed with Edit Existing Records.
        dgContacts.Enabled = sc.User.AllowUserToEditRecords
        btnAddContact.Visible = sc.User.AllowUserToAddRecords
    End Sub

    Private Sub OpenContact(ByVal person_id As Guid)
        Session("ContactRelationMode") = "B"
        Dim query As String = String.Empty
        If Not person_id.Equals(Guid.Empty) Then query = "PersonId=" & person_id.ToString
        Common.PopupWindow(Response, CONTACT_POPUP, String.Empty, query, True)
    End Sub

    Private Sub dgContacts_ItemCommand(ByVal source As Object, ByVal e As DataGridCommandEventArgs) Handles dgContacts.ItemCommand
        If e.CommandName = "Edit" Then OpenContact(New Guid(dgContacts.DataKeys(e.Item.ItemIndex).ToString))
    End Sub

    Private Sub btnAddContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddContact.Click
        OpenContact(Guid.Empty)
    End Sub
End Class
End Namespace
