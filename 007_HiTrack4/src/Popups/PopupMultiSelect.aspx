<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.PopupMultiSelect" %>
<%@ Register TagPrefix="uc" TagName="GroupBuilder" Src="~/Controls/GroupBuilder.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Popup Multi Select</title><script type="text/javascript" src="/HiTrack_4/HiTrack_4_Web_PL/common.js"></script></head>
<body>
  <form id="Form1" runat="server">
    <h3>Popup Multi Select</h3>
    <div><asp:Label ID="Label1" runat="server" /></div>
    <div><asp:Label ID="lblInvisibleItems" runat="server" /></div>
    <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
    <div><span>Gb Group Builder</span> <uc:GroupBuilder ID="gbGroupBuilder" runat="server" /></div>
  </form>
</body>
</html>
