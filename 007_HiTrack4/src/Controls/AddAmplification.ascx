<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.AddAmplification" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="AddAmplification">
  <div><span>L Date Fitted</span> <uc:HTDateBox ID="L_DateFitted" runat="server" /></div>
  <div><span>L Discontinued Date</span> <uc:HTDateBox ID="L_DiscontinuedDate" runat="server" /></div>
  <div><span>L Warranty Date</span> <uc:HTDateBox ID="L_WarrantyDate" runat="server" /></div>
  <div><span>L Purchase Date</span> <uc:HTDateBox ID="L_PurchaseDate" runat="server" /></div>
  <div><span>R Date Fitted</span> <uc:HTDateBox ID="R_DateFitted" runat="server" /></div>
  <div><span>R Discontinued Date</span> <uc:HTDateBox ID="R_DiscontinuedDate" runat="server" /></div>
  <div><span>R Warranty Date</span> <uc:HTDateBox ID="R_WarrantyDate" runat="server" /></div>
  <div><span>R Purchase Date</span> <uc:HTDateBox ID="R_PurchaseDate" runat="server" /></div>
  <div><span>L lck Audiologist</span> <uc:LockableDDL ID="L_lckAudiologist" runat="server" /></div>
  <div><span>R lck Audiologist</span> <uc:LockableDDL ID="R_lckAudiologist" runat="server" /></div>
  <div><asp:Label ID="lblBabyName" runat="server" /></div>
  <div><span>R ddl Type</span> <asp:DropDownList ID="R_ddlType" runat="server" /></div>
  <div><span>R ddl Style</span> <asp:DropDownList ID="R_ddlStyle" runat="server" /></div>
  <div><span>R ddl Processing Type</span> <asp:DropDownList ID="R_ddlProcessingType" runat="server" /></div>
  <div><span>R txt Manufacturer</span> <asp:TextBox ID="R_txtManufacturer" runat="server" /></div>
  <div><span>R txt Model Number</span> <asp:TextBox ID="R_txtModelNumber" runat="server" /></div>
  <div><span>R txt Serial Number</span> <asp:TextBox ID="R_txtSerialNumber" runat="server" /></div>
  <div><span>L ddl Type</span> <asp:DropDownList ID="L_ddlType" runat="server" /></div>
  <div><span>L ddl Style</span> <asp:DropDownList ID="L_ddlStyle" runat="server" /></div>
  <div><span>L ddl Processing Type</span> <asp:DropDownList ID="L_ddlProcessingType" runat="server" /></div>
  <div><span>L txt Manufacturer</span> <asp:TextBox ID="L_txtManufacturer" runat="server" /></div>
  <div><span>L txt Model Number</span> <asp:TextBox ID="L_txtModelNumber" runat="server" /></div>
  <div><span>L txt Serial Number</span> <asp:TextBox ID="L_txtSerialNumber" runat="server" /></div>
  <div><asp:Button ID="btnAdd" runat="server" Text="Add" /></div>
  <div><span>L ddl Ear</span> <asp:DropDownList ID="L_ddlEar" runat="server" /></div>
  <div><span>R ddl Ear</span> <asp:DropDownList ID="R_ddlEar" runat="server" /></div>
  <div><asp:Button ID="btnHidden" runat="server" Text="Hidden" /></div>
  <div><input type="hidden" id="hidPostBack" runat="server" /></div>
</div>
