<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.MultiSelect" %>
<div class="MultiSelect">
  <div><span>Selection</span> <asp:TextBox ID="txtSelection" runat="server" /></div>
  <div><asp:Button ID="btnLaunchPopup" runat="server" Text="Launch Popup" /></div>
  <div><input type="hidden" id="hiddenRefresh" runat="server" /></div>
  <div><asp:Button ID="btnHidRefresh" runat="server" Text="Hid Refresh" /></div>
</div>
