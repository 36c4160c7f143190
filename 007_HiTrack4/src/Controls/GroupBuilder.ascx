<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.GroupBuilder" %>
<div class="GroupBuilder">
  <div><asp:Label ID="lblInGroup" runat="server" /></div>
  <div><asp:Label ID="lblNotInGroup" runat="server" /></div>
  <div><asp:DataGrid ID="dgInGroup" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="In Group Item"><ItemTemplate><asp:Label ID="cbInGroupItem" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnAddAll" runat="server" Text="Add All" /></div>
  <div><asp:Button ID="btnAddChecked" runat="server" Text="Add Checked" /></div>
  <div><asp:Button ID="btnRemoveChecked" runat="server" Text="Remove Checked" /></div>
  <div><asp:Button ID="btnRemoveAll" runat="server" Text="Remove All" /></div>
  <div><asp:DataGrid ID="dgNotInGroup" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Not In Group Item"><ItemTemplate><asp:Label ID="cbNotInGroupItem" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Label ID="lblExplanation" runat="server" /></div>
</div>
