<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.babyDetail" %>
<%@ Register TagPrefix="uc" TagName="AddUsePerson" Src="~/Controls/AddUsePerson.ascx" %>
<%@ Register TagPrefix="uc" TagName="ContactList" Src="~/Controls/ContactList.ascx" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<%@ Register TagPrefix="uc" TagName="MultiSelect" Src="~/Controls/MultiSelect.ascx" %>
<div class="babyDetail">
  <div><span>Medical ID</span> <asp:TextBox ID="txtMedicalID" runat="server" /></div>
  <div><asp:Label ID="lblMedIdInfo" runat="server" /></div>
  <div><span>Last Name</span> <asp:TextBox ID="txtLastName" runat="server" /></div>
  <div><span>First Name</span> <asp:TextBox ID="txtFirstName" runat="server" /></div>
  <div><span>Middle Name</span> <asp:TextBox ID="txtMiddleName" runat="server" /></div>
  <div><span>Birth Date</span> <uc:HTDateBox ID="birthDate" runat="server" /></div>
  <div><span>Birth Time</span> <asp:TextBox ID="txtBirthTime" runat="server" /></div>
  <div><span>Hour</span> <asp:DropDownList ID="ddlHour" runat="server" /></div>
  <div><span>Minute</span> <asp:DropDownList ID="ddlMinute" runat="server" /></div>
  <div><span>Birth Order</span> <asp:DropDownList ID="ddlOrder" runat="server"><asp:ListItem Value="N">Single birth</asp:ListItem><asp:ListItem>1</asp:ListItem><asp:ListItem>2</asp:ListItem><asp:ListItem>3</asp:ListItem><asp:ListItem>4</asp:ListItem><asp:ListItem>5</asp:ListItem><asp:ListItem>6</asp:ListItem></asp:DropDownList></div>
  <div><span>Gender</span> <asp:DropDownList ID="ddlGender" runat="server"><asp:ListItem Value=""></asp:ListItem><asp:ListItem Value="F">Female</asp:ListItem><asp:ListItem Value="M">Male</asp:ListItem><asp:ListItem Value="U">Unknown</asp:ListItem></asp:DropDownList></div>
  <div><span>Weight</span> <asp:TextBox ID="txtWeight" runat="server" /></div>
  <div><asp:Label ID="lblGrams" runat="server" /></div>
  <div><span>Pounds</span> <asp:TextBox ID="txtPounds" runat="server" /></div>
  <div><span>Ounces</span> <asp:TextBox ID="txtOunces" runat="server" /></div>
  <div><asp:Label ID="lblLbsOz" runat="server" /></div>
  <div><span>Gest Age</span> <asp:TextBox ID="txtGestAge" runat="server" /></div>
  <div><span>ICUDays</span> <asp:TextBox ID="txtICUDays" runat="server" /></div>
  <div><span>NHS</span> <asp:TextBox ID="txtNHS" runat="server" /></div>
  <div><span>Birth Facility</span> <uc:LockableDDL ID="lckBirthFacility" runat="server" /></div>
  <div><span>Nursery</span> <uc:LockableDDL ID="lckNursery" runat="server" /></div>
  <div><span>Location</span> <asp:TextBox ID="txtLocation" runat="server" /></div>
  <div><span>Physician</span> <uc:LockableDDL ID="lckPhysician" runat="server" /></div>
  <div><span>Insurance</span> <uc:LockableDDL ID="lckInsurance" runat="server" /></div>
  <div><span>Multi Race</span> <uc:MultiSelect ID="multiRace" runat="server" /></div>
  <div><asp:CheckBox ID="chkMom" runat="server" Text="Mom" /></div>
  <div><asp:CheckBox ID="ChkDeceased" runat="server" Text="Deceased" AutoPostBack="True" /></div>
  <div><span>Cal Deceased</span> <uc:HTDateBox ID="calDeceased" runat="server" /></div>
  <div><asp:HyperLink ID="lnkNotePreview" runat="server" Text="Note Preview" /></div>
  <div><asp:Label ID="lblUnshownEntries" runat="server" /></div>
  <div><asp:Panel ID="Panel2" runat="server"></asp:Panel></div>
  <div><asp:Panel ID="Panel4" runat="server"></asp:Panel></div>
  <div><uc:ContactList ID="ContactList1" runat="server" /></div>
  <div><span>Primary Contact</span> <uc:AddUsePerson ID="Primary_Contact" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><asp:Label ID="lblInformation" runat="server" /></div>
</div>
