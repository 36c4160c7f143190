<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Setup" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="HiTrackSetup" Src="~/HiTrackSetup.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Setup</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Setup</h3>
    <div><span>Hi Track Setup</span> <uc:HiTrackSetup ID="HiTrack_Setup" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
