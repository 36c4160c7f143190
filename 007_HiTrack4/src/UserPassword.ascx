<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UserPassword" %>
<div class="UserPassword">
  <div><asp:Button ID="Button1" runat="server" Text="Button1" /></div>
</div>
