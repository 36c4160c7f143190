<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportLauncherCDCReportData1" %>
<div class="ReportLauncherCDCReportData1">
  <div><span>From</span> <asp:TextBox ID="txtStartDate" runat="server" Columns="10" /> <span>To</span> <asp:TextBox ID="txtEndDate" runat="server" Columns="10" /></div>
  <div><asp:CheckBox ID="cbIncludeFluctuating" runat="server" Text="Include fluctuating losses" /></div>
  <div><asp:Button ID="btnReport" runat="server" Text="Generate Report" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <asp:DataGrid ID="dgCounts" runat="server" AutoGenerateColumns="False">
    <Columns>
      <asp:BoundColumn DataField="report_item" HeaderText="Item" />
      <asp:BoundColumn DataField="N" HeaderText="N" />
    </Columns>
  </asp:DataGrid>
</div>
