<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.PartyInformation" %>
<div class="PartyInformation">
  <div><asp:Label ID="lblError" runat="server" ForeColor="Red" /></div>
  <div><span>Organization</span> <asp:TextBox ID="txtOrganization" runat="server" /></div>
  <div><span>Alt Id</span> <asp:TextBox ID="txtAltId" runat="server" /></div>
  <div><span>Address</span> <asp:TextBox ID="txtAddress" runat="server" /></div>
  <div><span>City</span> <asp:TextBox ID="txtCity" runat="server" /></div>
  <div><span>State</span> <asp:TextBox ID="txtState" runat="server" /></div>
  <div><span>Zip</span> <asp:TextBox ID="txtZip" runat="server" /></div>
  <div><span>Phone</span> <asp:TextBox ID="txtPhone" runat="server" /></div>
</div>
