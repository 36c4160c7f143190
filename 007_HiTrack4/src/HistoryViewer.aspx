<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.DatabaseHistoryViewer" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Database History Viewer</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Database History Viewer</h3>
    <div><asp:Label ID="lblTitle" runat="server" Text="Title" /></div>
    <div><b>Database History</b><br /><asp:DataGrid ID="grdDatabaseHistory" runat="server" AllowSorting="True">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
  </form>
</body>
</html>
