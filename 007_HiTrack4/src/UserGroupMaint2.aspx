<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UGM2" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="UserGroupMaint" Src="~/Controls/UserGroupMaint.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>User Groups</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>User Groups</h3>
    <div><uc:UserGroupMaint ID="UserGroupMaint1" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
