<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyScreeningResultsEntry" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="BabyScreeningResultsEntry">
  <div><asp:Label ID="lblStage" runat="server" /></div>
  <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" /></div>
  <div><asp:Label ID="lblType" runat="server" /></div>
  <div><asp:Label ID="lblFacility" runat="server" /></div>
  <div><asp:Label ID="Label6" runat="server" /></div>
  <div><asp:Label ID="lblTestTime" runat="server" /></div>
  <div><span>Hours</span> <asp:DropDownList ID="ddlHours" runat="server" /></div>
  <div><span>Minutes</span> <asp:DropDownList ID="ddlMinutes" runat="server" /></div>
  <div><asp:Label ID="lblResult" runat="server" /></div>
  <div><asp:Label ID="lblScreener" runat="server" /></div>
  <div><asp:Label ID="lblRight" runat="server" /></div>
  <div><span>Test Results R</span> <asp:DropDownList ID="ddlTestResultsR" runat="server" /></div>
  <div><span>Right ID</span> <asp:TextBox ID="txtRightID" runat="server" /></div>
  <div><asp:Label ID="lblLeft" runat="server" /></div>
  <div><span>Test Results L</span> <asp:DropDownList ID="ddlTestResultsL" runat="server" /></div>
  <div><span>Left ID</span> <asp:TextBox ID="txtLeftID" runat="server" /></div>
  <div><asp:Label ID="lblSF" runat="server" /></div>
  <div><span>SF</span> <asp:DropDownList ID="ddlSF" runat="server" /></div>
  <div><span>SFID</span> <asp:TextBox ID="txtSFID" runat="server" /></div>
  <div><asp:Label ID="lblSource" runat="server" /></div>
  <div><span>Source</span> <asp:DropDownList ID="ddlSource" runat="server" /></div>
  <div><asp:Label ID="lblEar" runat="server" /></div>
  <div><uc:HTDateBox ID="HTDateBox1" runat="server" /></div>
  <div><uc:LockableDDL ID="lckFacility" runat="server" /></div>
  <div><uc:LockableDDL ID="lckRScreener" runat="server" /></div>
  <div><uc:LockableDDL ID="lckLScreener" runat="server" /></div>
  <div><uc:LockableDDL ID="lckType" runat="server" /></div>
</div>
