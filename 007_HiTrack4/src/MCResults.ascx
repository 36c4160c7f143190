<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MCResults" %>
<div class="MCResults">
  <div><asp:DataGrid ID="dgdMCRs" runat="server"></asp:DataGrid></div>
</div>
