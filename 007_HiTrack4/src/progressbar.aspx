<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ProgressBar" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Progress Bar</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Progress Bar</h3>
    <div><asp:Label ID="lblWaitMessage" runat="server" /></div>
  </form>
</body>
</html>
