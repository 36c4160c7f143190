<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MergeInProgress" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Merge In Progress</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Merge In Progress</h3>
    <div><asp:Label ID="lblWaitMessage" runat="server" /></div>
    <div><asp:Button ID="btnGoBack" runat="server" Text="Go Back" Visible="False" /></div>
  </form>
  <!-- asks again while the job runs; Go Back is shown only when a job has failed, and then its message stays -->
  <script type="text/javascript">if (!document.getElementById('btnGoBack')) setTimeout(function () { window.location.href = window.location.href; }, 3000);</script>
</body>
</html>
