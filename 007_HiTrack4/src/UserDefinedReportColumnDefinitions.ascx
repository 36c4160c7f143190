<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UserDefinedReportColumnDefinitions" %>
<div class="UserDefinedReportColumnDefinitions">
  <table><tr>
    <td><span>Available columns</span><br /><asp:ListBox ID="lstAvailable" runat="server" Rows="12" /></td>
    <td><span>Rule</span> <asp:DropDownList ID="ddlSelectionRule" runat="server"><asp:ListItem Value="DESC" Text="Recent" /><asp:ListItem Value="ASC" Text="First" /></asp:DropDownList><br />
      <asp:Button ID="btnAdd" runat="server" Text="Add &gt;" /><br /><asp:Button ID="btnRemove" runat="server" Text="&lt; Remove" /></td>
    <td><span>Report columns</span><br /><asp:ListBox ID="lstSelected" runat="server" Rows="12" /></td>
  </tr></table>
  <div><asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
</div>
