<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.EIServices" %>
<div class="EIServices">
  <asp:DataGrid ID="dgEnrollment" runat="server" AutoGenerateColumns="False" DataKeyField="id">
    <Columns>
      <asp:BoundColumn DataField="date_enrolled" HeaderText="Date Enrolled" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="EnrolledWithName" HeaderText="Enrolled With" />
      <asp:BoundColumn DataField="ServiceDesc" HeaderText="Service" />
      <asp:BoundColumn DataField="StatusDesc" HeaderText="Status" />
      <asp:BoundColumn DataField="private_fund" HeaderText="Private" />
      <asp:BoundColumn DataField="activities" HeaderText="Activities" />
      <asp:ButtonColumn CommandName="EditEntry" Text="Edit" />
      <asp:ButtonColumn CommandName="DeleteEntry" Text="Delete" />
    </Columns>
  </asp:DataGrid>
  <div><asp:Button ID="btnAdd" runat="server" Text="Add EI Services Entry" /></div>
</div>
