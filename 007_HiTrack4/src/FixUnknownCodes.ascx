<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FixUnknownCodes" %>
<div class="FixUnknownCodes">
  <div><asp:Button ID="btnCloseUC" runat="server" Text="Close UC" /></div>
  <div><span>Dll Replace With Item</span> <asp:DropDownList ID="dllReplaceWithItem" runat="server" /></div>
</div>
