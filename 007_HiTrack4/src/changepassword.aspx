<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.PopupChangePassword" %>
<!DOCTYPE html>
<html>
<head><title>Popup Change Password</title></head>
<body>
  <form id="form1" runat="server">
    <h3>Popup Change Password</h3>
    <div><asp:Label ID="lblUsernameValue" runat="server" /></div>
    <div><span>New Pwd</span> <asp:TextBox ID="txtNewPwd" runat="server" TextMode="Password" /></div>
    <div><span>Confirm Pwd</span> <asp:TextBox ID="txtConfirmPwd" runat="server" TextMode="Password" /></div>
    <div><asp:Button ID="btnChange" runat="server" Text="Change" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><asp:HiddenField ID="hidWindowsUsername" runat="server" /></div>
  </form>
</body>
</html>
