<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UMaint" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="UserMaint" Src="~/Controls/UserMaint.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>User Maintenance</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>User Maintenance</h3>
    <div><uc:UserMaint ID="UserMaint1" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
