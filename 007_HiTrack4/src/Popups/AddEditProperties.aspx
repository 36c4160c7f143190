<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditProperties" %>
<%@ Register TagPrefix="uc" TagName="ObjProperty" Src="~/Controls/ObjProperty.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit Properties</title><script type="text/javascript" src="/HiTrack_4/HiTrack_4_Web_PL/common.js"></script></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Properties</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><uc:ObjProperty ID="objprop" runat="server" /></div>
    <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
  </form>
</body>
</html>
