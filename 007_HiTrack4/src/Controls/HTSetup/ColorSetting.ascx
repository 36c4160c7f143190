<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ColorSetting" %>
<div class="ColorSetting">
  <div><asp:Button ID="btnPopup" runat="server" Text="Popup" /></div>
  <div><asp:HiddenField ID="Hidden1" runat="server" OnValueChanged="ColorChanged" /></div>
</div>
