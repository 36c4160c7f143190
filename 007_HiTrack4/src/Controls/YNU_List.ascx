<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.YNU_List" %>
<div class="YNU_List">
  <div><asp:DataGrid ID="m_DataGrid" runat="server"></asp:DataGrid></div>
</div>
