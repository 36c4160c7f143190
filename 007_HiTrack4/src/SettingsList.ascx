<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.SettingsList" %>
<div class="SettingsList">
  <div><asp:PlaceHolder ID="PlaceHolder1" runat="server" /></div>
</div>
