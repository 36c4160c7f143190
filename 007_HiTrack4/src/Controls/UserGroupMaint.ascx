<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.UserGroupMaint" %>
<div class="UserGroupMaint">
  <div><asp:Button ID="btnNewGroup" runat="server" Text="New Group" /></div>
  <div><asp:Button ID="btnEditGroup" runat="server" Text="Edit Group" Enabled="False" /></div>
  <div><asp:Button ID="btnRemoveGroup" runat="server" Text="Remove Group" Enabled="False" /></div>
  <div><b>Groups</b><br /><asp:DataGrid ID="dgGroups" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:ImageButton ID="ImageButton1" runat="server" AlternateText="Image Button1" /></div>
</div>
