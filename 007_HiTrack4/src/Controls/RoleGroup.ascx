<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.RoleGroup" %>
<div class="RoleGroup">
  <asp:DataGrid ID="dgRoles" runat="server" AutoGenerateColumns="False" ShowHeader="False">
    <Columns>
      <asp:TemplateColumn>
        <ItemTemplate> <asp:CheckBox ID="chkRole" runat="server" /></ItemTemplate>
      </asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
</div>
