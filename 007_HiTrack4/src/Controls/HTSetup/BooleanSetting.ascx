<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BooleanSetting" %>
<div class="BooleanSetting">
  <div><asp:RadioButton ID="rbYes" runat="server" Text="Yes" GroupName="yesno" /></div>
  <div><asp:RadioButton ID="rbNo" runat="server" Text="No" GroupName="yesno" /></div>
</div>
