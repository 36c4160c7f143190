<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.EIServices" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="EIServices" Src="~/Controls/EIServices.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileFolder" Src="~/FileFolder.ascx" %>
<!DOCTYPE html>
<html>
<head><title>EIServices</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>EIServices</h3>
    <div><uc:EIServices ID="EIServices1" runat="server" /></div>
    <div><uc:FileFolder ID="babyFileFolder" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
