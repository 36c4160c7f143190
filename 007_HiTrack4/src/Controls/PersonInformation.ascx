<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.PersonInformation" %>
<div class="PersonInformation">
  <div><asp:Label ID="lblError" runat="server" ForeColor="Red" /></div>
  <div><span>Last Name</span> <asp:TextBox ID="txtLastName" runat="server" /></div>
  <div><span>First Name</span> <asp:TextBox ID="txtFirstName" runat="server" /></div>
  <div><span>Middle Name</span> <asp:TextBox ID="txtMiddleName" runat="server" /></div>
  <div><span>DOB</span> <asp:TextBox ID="txtDOB" runat="server" /></div>
  <div><span>Gender</span> <asp:DropDownList ID="ddlGender" runat="server" /></div>
  <div><asp:CheckBox ID="cbDeceased" runat="server" AutoPostBack="True" Text="Deceased" /></div>
  <div><span>Alt Id</span> <asp:TextBox ID="txtAltId" runat="server" /></div>
  <div><span>Address</span> <asp:TextBox ID="txtAddress" runat="server" /></div>
  <div><span>City</span> <asp:TextBox ID="txtCity" runat="server" /></div>
  <div><span>State</span> <asp:TextBox ID="txtState" runat="server" /></div>
  <div><span>Zip</span> <asp:TextBox ID="txtZip" runat="server" /></div>
  <div><span>Phone</span> <asp:TextBox ID="txtPhone" runat="server" /></div>
  <div><span>Race</span> <asp:CheckBoxList ID="multiRace" runat="server" RepeatColumns="3" /></div>
</div>
