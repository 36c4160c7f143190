<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.GroupBuilder" %>
<table class="GroupBuilder"><tr>
  <td valign="top">
    <div><asp:Label ID="lblInGroup" runat="server" Font-Bold="True" /></div>
    <asp:DataGrid ID="dgInGroup" runat="server" AutoGenerateColumns="False" ShowHeader="False">
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:CheckBox ID="cbInGroupItem" runat="server" Text='<%# Eval("description") %>' /><span class="explanation" style="display:none"><%# Eval("explanation") %></span></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid>
  </td>
  <td valign="middle">
    <div><asp:Button ID="btnAddAll" runat="server" Text="&lt;&lt; Add All" /></div>
    <div><asp:Button ID="btnAddChecked" runat="server" Text="&lt; Add Checked" /></div>
    <div><asp:Button ID="btnRemoveChecked" runat="server" Text="Remove Checked &gt;" /></div>
    <div><asp:Button ID="btnRemoveAll" runat="server" Text="Remove All &gt;&gt;" /></div>
  </td>
  <td valign="top">
    <div><asp:Label ID="lblNotInGroup" runat="server" Font-Bold="True" /></div>
    <asp:DataGrid ID="dgNotInGroup" runat="server" AutoGenerateColumns="False" ShowHeader="False">
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:CheckBox ID="cbNotInGroupItem" runat="server" Text='<%# Eval("description") %>' /><span class="explanation" style="display:none"><%# Eval("explanation") %></span></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid>
  </td>
</tr>
<tr><td colspan="3"><asp:Label ID="lblExplanation" runat="server" /></td></tr>
</table>
