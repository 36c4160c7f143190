<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.HTDateBox" %>
<div class="HTDateBox">
  <div><asp:Panel ID="overDiv" runat="server"></asp:Panel></div>
  <div><span>Field</span> <asp:TextBox ID="field" runat="server" /></div>
</div>
