<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ManualTransition" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileFolder" Src="~/FileFolder.ascx" %>
<%@ Register TagPrefix="uc" TagName="Transitions" Src="~/Controls/Transitions.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Manual Transition</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Manual Transition</h3>
    <div><uc:FileFolder ID="babyFileFolder" runat="server" /></div>
    <div><uc:Transitions ID="Transitions1" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
