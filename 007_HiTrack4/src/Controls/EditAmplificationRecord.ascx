<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.EditAmplificationRecord" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="EditAmplificationRecord">
  <div><asp:Label ID="lblBabyName" runat="server" /></div>
  <div><span>Left Ear</span> <asp:DropDownList ID="ddlLeftEar" runat="server" /></div>
  <div><span>L ddl Type</span> <asp:DropDownList ID="L_ddlType" runat="server" /></div>
  <div><span>L ddl Style</span> <asp:DropDownList ID="L_ddlStyle" runat="server" /></div>
  <div><span>L ddl Processing Type</span> <asp:DropDownList ID="L_ddlProcessingType" runat="server" /></div>
  <div><span>L txt Manufacturer</span> <asp:TextBox ID="L_txtManufacturer" runat="server" /></div>
  <div><span>L txt Model Number</span> <asp:TextBox ID="L_txtModelNumber" runat="server" /></div>
  <div><span>L txt Serial Number</span> <asp:TextBox ID="L_txtSerialNumber" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><asp:Button ID="btnHidden" runat="server" Text="Hidden" /></div>
  <div><input type="hidden" id="hidPostBack" runat="server" /></div>
  <div><span>Fitted Date</span> <uc:HTDateBox ID="FittedDate" runat="server" /></div>
  <div><span>Discontinued Date</span> <uc:HTDateBox ID="DiscontinuedDate" runat="server" /></div>
  <div><span>Warranty Date</span> <uc:HTDateBox ID="WarrantyDate" runat="server" /></div>
  <div><span>Purchase Date</span> <uc:HTDateBox ID="PurchaseDate" runat="server" /></div>
  <div><span>Audiologist</span> <uc:LockableDDL ID="lckAudiologist" runat="server" /></div>
</div>
