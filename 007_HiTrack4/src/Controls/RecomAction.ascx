<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.RecomAction" %>
<div class="RecomAction">
  <div><asp:GridView ID="dgRecomActionList" runat="server" /></div>
  <div><asp:Button ID="BtnDelete" runat="server" Text="Btn Delete" /></div>
  <div><asp:HiddenField ID="hidSelectedRow" runat="server" /></div>
</div>
