<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FixUC" %>
<!DOCTYPE html>
<html>
<head><title>Fix UC</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Fix UC</h3>
  </form>
</body>
</html>
