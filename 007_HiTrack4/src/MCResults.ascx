<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MCResults" %>
<div class="MCResults">
  <div><b>MCRs</b><br /><asp:DataGrid ID="dgdMCRs" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
</div>
