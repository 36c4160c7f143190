<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.GetRecomActions" %>
<!DOCTYPE html>
<html>
<head><title>Get Recom Actions</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Get Recom Actions</h3>
  </form>
</body>
</html>
