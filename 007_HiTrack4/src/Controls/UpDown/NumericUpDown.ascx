<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.NumericUpDown" %>
<div class="NumericUpDown">
  <div><asp:Panel ID="pnlNumericUpDown" runat="server"></asp:Panel></div>
  <div><span>Entry</span> <asp:TextBox ID="txtEntry" runat="server" /></div>
</div>
