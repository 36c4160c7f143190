<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.HiTrackSetup" %>
<div class="HiTrackSetup">
  <div><asp:Label ID="lblTitle" runat="server" Font-Bold="True" /></div>
  <div><asp:RadioButtonList ID="rblSection" runat="server" AutoPostBack="True" RepeatDirection="Horizontal" RepeatColumns="5" /></div>
  <asp:Panel ID="pnlPickList" runat="server" Visible="False">
    <span>Pick List</span> <asp:DropDownList ID="ddlPickList" runat="server" AutoPostBack="True" />
  </asp:Panel>
  <asp:PlaceHolder ID="phSection" runat="server" />
</div>
