<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.openPage" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Open Page</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Open Page</h3>
  </form>
</body>
</html>
