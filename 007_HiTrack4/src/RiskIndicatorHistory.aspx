<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.RiskIndicatorHistory" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Risk Indicator History</title></head>
<body>
  <form id="frmRiskIndicatorHistory" runat="server">
    <h3>Risk Indicator History</h3>
    <div><asp:Label ID="lblRiskHist" runat="server" /></div>
    <div><b>Risk Hist</b><br /><asp:DataGrid ID="dgRiskHist" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
    <div><b>Contacts</b><br /><asp:DataGrid ID="dgdContacts" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
  </form>
</body>
</html>
