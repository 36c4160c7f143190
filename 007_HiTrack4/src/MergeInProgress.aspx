<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MergeInProgress" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Merge In Progress</title>
  <% if (!btnGoBack.Visible) { %><meta http-equiv="refresh" content="3" /><% } %></head>
<body>
  <form id="Form1" runat="server">
    <h3>Merge In Progress</h3>
    <div><asp:Label ID="lblWaitMessage" runat="server" /></div>
    <div><asp:Button ID="btnGoBack" runat="server" Text="Go Back" Visible="False" /></div>
  </form>
</body>
</html>
