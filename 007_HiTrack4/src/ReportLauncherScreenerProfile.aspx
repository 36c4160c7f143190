<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportLauncherScreenerProfile" %>
<!DOCTYPE html>
<html>
<head><title>Report Launcher Screener Profile</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Report Launcher Screener Profile</h3>
    <div><span>Code Table</span> <asp:DropDownList ID="ddlCodeTable" runat="server" /></div>
  </form>
</body>
</html>
