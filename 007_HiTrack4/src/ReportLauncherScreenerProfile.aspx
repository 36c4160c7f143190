<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportLauncherScreenerProfile" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Report Launcher Screener Profile</title></head>
<body>
  <form id="Form1" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Report Launcher Screener Profile</h3>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    </td></tr></table>
  </form>
</body>
</html>
