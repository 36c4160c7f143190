<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyList" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Baby List</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Baby List</h3>
  </form>
</body>
</html>
