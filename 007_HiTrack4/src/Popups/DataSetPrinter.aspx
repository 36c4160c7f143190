<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.DataSetPrinter" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Data Set Printer</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Data Set Printer</h3>
    <div><asp:Label ID="lblDescription" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
    <div><asp:Panel ID="pnlCriteria" runat="server"></asp:Panel></div>
    <div><b>Criteria</b><br /><asp:DataGrid ID="dgCriteria" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
    <div><b>Data Grid1</b><br /><asp:DataGrid ID="DataGrid1" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
  </form>
</body>
</html>
