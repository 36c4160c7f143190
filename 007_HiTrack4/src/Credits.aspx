<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Credits" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Credits</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Credits</h3>
    <div><asp:Label ID="lblHeader" runat="server" /></div>
    <div><asp:Label ID="lblVersion" runat="server" /></div>
    <div><asp:Label ID="lblBuildDate" runat="server" /></div>
    <div><asp:Label ID="lblCopyright" runat="server" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  </form>
</body>
</html>
