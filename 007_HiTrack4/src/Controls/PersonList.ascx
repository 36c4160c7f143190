<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.PersonList" %>
<div class="PersonList">
  <div><span>Role</span> <asp:DropDownList ID="ddlRole" runat="server" /></div>
  <div><span>Last Name</span> <asp:TextBox ID="txtLastName" runat="server" /> <span>First Name</span> <asp:TextBox ID="txtFirstName" runat="server" /></div>
  <div><asp:Button ID="btnSearch" runat="server" Text="Search" /> <asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
  <asp:DataGrid ID="dgPeople" runat="server" AutoGenerateColumns="False" DataKeyField="id">
    <Columns>
      <asp:ButtonColumn CommandName="Select" DataTextField="name" HeaderText="Name" />
      <asp:BoundColumn DataField="gender" HeaderText="Gender" />
    </Columns>
  </asp:DataGrid>
</div>
