<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.Login" %>
<div class="Login">
  <asp:Panel ID="pnlLogin" runat="server">
    <div><span>User Name</span> <asp:TextBox ID="txtUserName" runat="server" /></div>
    <div><span>Password</span> <asp:TextBox ID="txtPassword" runat="server" TextMode="Password" /></div>
    <div><asp:Button ID="btnLogin" runat="server" Text="Sign In" /></div>
  </asp:Panel>
  <asp:Panel ID="pnlFacility" runat="server" Visible="False">
    <div><asp:Label ID="lblWelcome" runat="server" /></div>
    <div><span>Facility</span> <asp:DropDownList ID="ddlFacility" runat="server" /></div>
    <div><asp:Button ID="btnContinue" runat="server" Text="Continue" /></div>
  </asp:Panel>
  <div><asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
</div>
