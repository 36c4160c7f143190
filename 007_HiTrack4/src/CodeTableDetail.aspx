<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.codeTableDetail" %>
<%@ Register TagPrefix="uc" TagName="codeTable" Src="~/Controls/codeTable.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Code Table Detail</title><script type="text/javascript" src="/HiTrack_4/HiTrack_4_Web_PL/common.js"></script></head>
<body>
  <form id="Form1" runat="server">
    <h3>Code Table Detail</h3>
    <div><asp:Label ID="lblEditInfo" runat="server" /></div>
    <div><asp:Label ID="lblTableInfo" runat="server" /></div>
    <div><asp:Label ID="lblError" runat="server" /></div>
    <div><span>Description</span> <asp:TextBox ID="txtDescription" runat="server" /></div>
    <div><asp:CheckBox ID="chkShowed" runat="server" Text="Showed" /></div>
    <div><span>Alt Code</span> <asp:TextBox ID="txtAltCode" runat="server" /></div>
    <div><asp:Button ID="btnChange" runat="server" Text="Change" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><uc:codeTable ID="CodeTable1" runat="server" /></div>
  </form>
</body>
</html>
