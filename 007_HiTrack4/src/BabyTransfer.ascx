<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyTransfer" %>
<div class="BabyTransfer">
  <div><span>From</span> <asp:Label ID="lblFromFacility" runat="server" Font-Bold="True" /></div>
  <div><span>To</span> <asp:DropDownList ID="ddlToFacility" runat="server" /></div>
  <div><span>Date</span> <asp:TextBox ID="txtTransferDate" runat="server" Columns="10" /></div>
  <div><span>Reason</span> <asp:TextBox ID="txtReason" runat="server" Columns="50" /></div>
  <div><asp:Button ID="btnTransfer" runat="server" Text="Transfer" /> <asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
  <asp:DataGrid ID="dgTransfers" runat="server" AutoGenerateColumns="False" DataKeyField="id">
    <Columns>
      <asp:BoundColumn DataField="from_facility_name" HeaderText="From" />
      <asp:BoundColumn DataField="to_facility_name" HeaderText="To" />
      <asp:BoundColumn DataField="transfered_date" HeaderText="Date" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="reason" HeaderText="Reason" />
      <asp:ButtonColumn CommandName="DeleteTransfer" Text="Delete" />
    </Columns>
  </asp:DataGrid>
</div>
