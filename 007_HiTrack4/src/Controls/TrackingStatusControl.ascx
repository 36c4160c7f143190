<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.TrackingStatusControl" %>
<div class="TrackingStatusControl">
  <div><span>Current Tracking Status</span> <asp:Label ID="lblCurrentStatus" runat="server" Font-Bold="True" /></div>
  <div><span>New Tracking Status</span> <asp:DropDownList ID="ddlTrackingStatus" runat="server" /> <span>Date</span> <asp:TextBox ID="txtStatusDate" runat="server" Columns="10" /> <asp:Button ID="btnSave" runat="server" Text="Change Status" /></div>
  <div><asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
  <asp:DataGrid ID="dgStatusHistory" runat="server" AutoGenerateColumns="False">
    <Columns>
      <asp:BoundColumn DataField="entered_datetime" HeaderText="Entered" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="FromStatusDesc" HeaderText="From" />
      <asp:BoundColumn DataField="ToStatusDesc" HeaderText="To" />
      <asp:BoundColumn DataField="DuringStateDesc" HeaderText="During" />
      <asp:BoundColumn DataField="change_user_id" HeaderText="By" />
    </Columns>
  </asp:DataGrid>
</div>
