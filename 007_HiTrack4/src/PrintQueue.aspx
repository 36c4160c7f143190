<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.LetterPrint" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="PrintQueue" Src="~/Controls/PrintQueue.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Letter Queue</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Letter Queue</h3>
    <div><uc:PrintQueue ID="PrintQueue1" runat="server" /></div>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    </td></tr></table>
  </form>
</body>
</html>
