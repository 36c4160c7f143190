<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.PersonList" %>
<%@ Register TagPrefix="uc" TagName="PersonList" Src="~/Controls/PersonList.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Person List</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Person List</h3>
    <div><asp:Label ID="TitleLbl" runat="server" Text="Title Lbl" /></div>
    <div><uc:PersonList ID="PersonList1" runat="server" /></div>
  </form>
</body>
</html>
