<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.DatabaseHistoryViewer" %>
<!DOCTYPE html>
<html>
<head><title>Database History Viewer</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Database History Viewer</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><asp:DataGrid ID="grdDatabaseHistory" runat="server" AllowSorting="True"></asp:DataGrid></div>
  </form>
</body>
</html>
