<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.GetExtLinks" %>
<!DOCTYPE html>
<html>
<head><title>Get Ext Links</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Get Ext Links</h3>
  </form>
</body>
</html>
