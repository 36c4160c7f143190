<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.YNU_List" %>
<div class="YNU_List">
  <div><b>M Data Grid</b><br /><asp:DataGrid ID="m_DataGrid" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
</div>
