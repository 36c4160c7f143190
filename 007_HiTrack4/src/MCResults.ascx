<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MCResults" %>
<div class="MCResults">
  <div><b>MCRs</b><br /><asp:DataGrid ID="dgdMCRs" runat="server" AutoGenerateColumns="False">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:BoundColumn DataField="UsedMethod" HeaderText="Used Method" />
        <asp:BoundColumn DataField="TestResult" HeaderText="Result" />
        <asp:BoundColumn DataField="TestType" HeaderText="Test Type" />
        <asp:BoundColumn DataField="TestDate" HeaderText="Test Date" DataFormatString="{0:d}" />
      </Columns></asp:DataGrid></div>
</div>
