<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.b" %>
<%@ Register TagPrefix="uc" TagName="BabyTransfer" Src="~/BabyTransfer.ascx" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileFolder" Src="~/FileFolder.ascx" %>
<!DOCTYPE html>
<html>
<head><title>B</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>B</h3>
    <div><uc:BabyTransfer ID="BabyTransfer1" runat="server" /></div>
    <div><uc:FileFolder ID="babyFileFolder" runat="server" /></div>
    <div><span>Code Table</span> <asp:DropDownList ID="ddlCodeTable" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
