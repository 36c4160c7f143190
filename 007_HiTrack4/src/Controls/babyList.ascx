<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.babyList" %>
<div class="babyList">
  <div><asp:Label ID="lblTitle" runat="server" Font-Bold="True" /> <asp:Label ID="lblCount" runat="server" /></div>
  <div><span>Name</span> <asp:TextBox ID="txtSearchName" runat="server" /> <asp:Button ID="btnSearch" runat="server" Text="Find" /> <asp:Button ID="btnShowAll" runat="server" Text="Show All" /></div>
  <asp:DataGrid ID="dgBabies" runat="server" AutoGenerateColumns="False" DataKeyField="id" AllowPaging="True" PageSize="25">
    <Columns>
      <asp:ButtonColumn CommandName="Select" DataTextField="FullName" HeaderText="Name" />
      <asp:BoundColumn DataField="IDNumber" HeaderText="ID" />
      <asp:BoundColumn DataField="birth_datetime" HeaderText="Birth" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="stateName" HeaderText="Status" />
      <asp:BoundColumn DataField="birth_facility" HeaderText="Facility" />
    </Columns>
  </asp:DataGrid>
</div>
