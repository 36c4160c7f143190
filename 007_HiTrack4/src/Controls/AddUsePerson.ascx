<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.AddUsePerson" %>
<%@ Register TagPrefix="uc" TagName="PersonInformation" Src="~/Controls/PersonInformation.ascx" %>
<%@ Register TagPrefix="uc" TagName="PartyInformation" Src="~/Controls/PartyInformation.ascx" %>
<div class="AddUsePerson">
  <div><span>Find Last Name</span> <asp:TextBox ID="txtFindLastName" runat="server" /></div>
  <div><span>Find First Name</span> <asp:TextBox ID="txtFindFirstName" runat="server" /></div>
  <div><asp:Button ID="btnFind" runat="server" Text="Find" /></div>
  <div><asp:Button ID="btnNewPerson" runat="server" Text="New" /></div>
  <div><asp:DataGrid ID="dgMatches" runat="server" AutoGenerateColumns="False" DataKeyField="id">
    <Columns>
      <asp:ButtonColumn CommandName="Select" DataTextField="name" HeaderText="Name" />
      <asp:BoundColumn DataField="gender" HeaderText="Gender" />
    </Columns>
  </asp:DataGrid></div>
  <div><uc:PersonInformation ID="person_info" runat="server" /></div>
  <div><uc:PartyInformation ID="party_info" runat="server" /></div>
</div>
