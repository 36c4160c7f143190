<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ContactList" %>
<div class="ContactList">
  <asp:DataGrid ID="dgContacts" runat="server" AutoGenerateColumns="False" DataKeyField="PersonID">
    <Columns>
      <asp:ButtonColumn CommandName="Edit" DataTextField="FullName" HeaderText="Contacts" />
    </Columns>
  </asp:DataGrid>
  <asp:LinkButton ID="btnAddContact" runat="server" Text="Add Contact" />
</div>
