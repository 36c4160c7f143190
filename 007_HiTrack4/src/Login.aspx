<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Login" %>
<%@ Register TagPrefix="uc" TagName="Login" Src="~/Controls/Login.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Login</title></head>
<body>
  <form id="Form1" runat="server" action="Login.aspx">
    <h3>Login</h3>
    <div><asp:Label ID="lblErrorMsg" runat="server" /></div>
    <div><uc:Login ID="Login1" runat="server" /></div>
    <div><asp:Label ID="lblInfo" runat="server" /></div>
  </form>
</body>
</html>
