<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MainPage" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileFolder" Src="~/FileFolder.ascx" %>
<%@ Register TagPrefix="uc" TagName="babyList" Src="~/Controls/babyList.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Baby List</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Baby List</h3>
    <div><a href="BabyDetail.aspx?babyMode=new">Add a baby</a></div>
    <div><uc:babyList ID="BabyList1" runat="server" /></div>
    <div><uc:FileFolder ID="babyFileFolder" runat="server" /></div>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    </td></tr></table>
  </form>
</body>
</html>
