<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditFacility" %>
<div class="AddEditFacility">
  <div><asp:Label ID="lblMessage" runat="server" ForeColor="Red" /></div>
  <div><span>Name</span> <asp:TextBox ID="txtName" runat="server" /></div>
  <div><span>Alt Id</span> <asp:TextBox ID="txtAltId" runat="server" /></div>
  <div><span>Facility Type</span> <asp:DropDownList ID="ddlFacilityType" runat="server" /></div>
  <div><span>Protocol</span> <asp:DropDownList ID="ddlProtocol" runat="server" /></div>
  <div><asp:CheckBox ID="cbShowInList" runat="server" Text="Show in lists" Checked="True" /></div>
</div>
