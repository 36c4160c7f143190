<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportLauncherDataCleaning" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportLauncherDataCleaning" Src="~/Controls/ReportLauncherDataCleaning.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Report Launcher Data Cleaning</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Report Launcher Data Cleaning</h3>
    <div><span>Report launcher</span> <uc:ReportLauncherDataCleaning ID="report_launcher" runat="server" /></div>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    </td></tr></table>
  </form>
</body>
</html>
