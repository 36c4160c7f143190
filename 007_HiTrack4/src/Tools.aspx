<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Tools" %>
<%@ Register TagPrefix="uc" TagName="ChangeLog" Src="~/ChangeLog.ascx" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FixUnknownCodes" Src="~/FixUnknownCodes.ascx" %>
<!DOCTYPE html>
<html>
<head><title>HI*TRACK Tools</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>HI*TRACK Tools</h3>
    <div><asp:Button ID="btnExportProgInfo" runat="server" Text="Export Prog Info" /></div>
    <div><asp:HyperLink ID="hlProgInfoZip" runat="server" Text="Prog Info Zip" /></div>
    <div><uc:ChangeLog ID="ChangeLog" runat="server" /></div>
    <div><asp:Panel ID="pnlFixUCs" runat="server"></asp:Panel></div>
    <div><uc:FixUnknownCodes ID="FixUnknownCodes" runat="server" /></div>
    <div><asp:Button ID="btnDatabaseHistory" runat="server" Text="Database History" /></div>
    </td></tr></table>
  </form>
</body>
</html>
