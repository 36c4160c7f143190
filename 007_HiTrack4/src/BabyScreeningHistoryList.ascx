<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyScreeningHistoryList" %>
<div class="BabyScreeningHistoryList">
  <div><asp:Label ID="Label1" runat="server" Text="Screening results" Font-Bold="True" /> <asp:Label ID="lblEditDeleteMessage" runat="server" /></div>
  <asp:DataGrid ID="dgdResults" runat="server" AutoGenerateColumns="False" DataKeyField="test_id">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:ButtonColumn CommandName="Select" Text="Select" />
      <asp:BoundColumn DataField="test_date" HeaderText="Test Date" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="EHDI_Stage_desc" HeaderText="Stage" />
      <asp:BoundColumn DataField="test_type_desc" HeaderText="Type" />
      <asp:BoundColumn DataField="ear_desc" HeaderText="Ear" />
      <asp:BoundColumn DataField="Test_Result_desc" HeaderText="Result" />
      <asp:BoundColumn DataField="facility_name" HeaderText="Facility" />
      <asp:BoundColumn DataField="Tester_FullName" HeaderText="Screener" />
      <asp:BoundColumn DataField="EquipmentName" HeaderText="Source" />
    </Columns>
  </asp:DataGrid>
</div>
