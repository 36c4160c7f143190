<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.RiskIndicatorHistory" %>
<!DOCTYPE html>
<html>
<head><title>Risk Indicator History</title></head>
<body>
  <form id="frmRiskIndicatorHistory" runat="server">
    <h3>Risk Indicator History</h3>
    <div><asp:Label ID="lblRiskHist" runat="server" /></div>
    <div><asp:DataGrid ID="dgRiskHist" runat="server"></asp:DataGrid></div>
    <div><asp:DataGrid ID="dgdContacts" runat="server"></asp:DataGrid></div>
  </form>
</body>
</html>
