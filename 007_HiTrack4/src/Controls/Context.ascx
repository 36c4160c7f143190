<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.Context" %>
<script type="text/javascript" src="/HiTrack_4/HiTrack_4_Web_PL/common.js"></script>
<div class="Context" style="border-bottom:1px solid #888; padding:4px;">
  <b>HI*TRACK</b>
  &nbsp;<asp:Label ID="lblFacility" runat="server" Text="Facility" /> <asp:DropDownList ID="ddlFacility" runat="server" AutoPostBack="True" />
  &nbsp;<a href="/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx">Babies</a>
  &nbsp;<asp:ImageButton ID="btnLetters" runat="server" AlternateText="" Width="1" Height="1" /><asp:LinkButton ID="lblLetters" runat="server" Text="Letters" />
  &nbsp;<asp:ImageButton ID="btnReports" runat="server" AlternateText="" Width="1" Height="1" /><asp:LinkButton ID="lblReports" runat="server" Text="Reports" />
  &nbsp;<asp:ImageButton ID="btnMerge" runat="server" AlternateText="" Width="1" Height="1" /><asp:LinkButton ID="lblMerge" runat="server" Text="Merge" />
  &nbsp;<asp:ImageButton ID="btnTools" runat="server" AlternateText="" Width="1" Height="1" /><asp:LinkButton ID="lblTools" runat="server" Text="Tools" />
  &nbsp;<asp:ImageButton ID="btnSetup" runat="server" AlternateText="" Width="1" Height="1" /><asp:LinkButton ID="lblSetup" runat="server" Text="Setup" />
  &nbsp;&nbsp;<asp:Label ID="lblUserName" runat="server" />
  &nbsp;<asp:ImageButton ID="btnLogout" runat="server" AlternateText="Logout" />
</div>
