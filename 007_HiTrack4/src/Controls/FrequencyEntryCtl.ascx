<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.FrequencyEntryCtl" %>
<div class="FrequencyEntryCtl">
  <div><span>DBEntry</span> <asp:TextBox ID="txtDBEntry" runat="server" /></div>
  <div><span>Response</span> <asp:DropDownList ID="ddlResponse" runat="server" /></div>
  <div><asp:CheckBox ID="cbMasked" runat="server" Text="Masked" /></div>
</div>
