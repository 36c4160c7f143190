<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyScreeningResultsEntry" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="BabyScreeningResultsEntry">
  <div><asp:Label ID="lblStage" runat="server" Text="Stage" /></div>
  <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" DataTextField="description" DataValueField="code" /></div>
  <div><asp:Label ID="lblType" runat="server" Text="Type" /></div>
  <div><asp:Label ID="lblFacility" runat="server" Text="Facility" /></div>
  <div><asp:Label ID="Label6" runat="server" /></div>
  <div><asp:Label ID="lblTestTime" runat="server" Text="Test Time" /></div>
  <div><span>Hours</span> <asp:DropDownList ID="ddlHours" runat="server" /></div>
  <div><span>Minutes</span> <asp:DropDownList ID="ddlMinutes" runat="server" /></div>
  <div><asp:Label ID="lblResult" runat="server" /></div>
  <div><asp:Label ID="lblScreener" runat="server" Text="Screener" /></div>
  <div><asp:Label ID="lblRight" runat="server" Text="Right" /></div>
  <div><span>Test Results R</span> <asp:DropDownList ID="ddlTestResultsR" runat="server" DataTextField="description" DataValueField="result_code" /></div>
  <div><span>Right ID</span> <asp:TextBox ID="txtRightID" runat="server" /></div>
  <div><asp:Label ID="lblLeft" runat="server" Text="Left" /></div>
  <div><span>Test Results L</span> <asp:DropDownList ID="ddlTestResultsL" runat="server" DataTextField="description" DataValueField="result_code" /></div>
  <div><span>Left ID</span> <asp:TextBox ID="txtLeftID" runat="server" /></div>
  <div><asp:Label ID="lblSF" runat="server" Text="SF" /></div>
  <div><span>SF</span> <asp:DropDownList ID="ddlSF" runat="server" /></div>
  <div><span>SFID</span> <asp:TextBox ID="txtSFID" runat="server" /></div>
  <div><asp:Label ID="lblSource" runat="server" Text="Source" /></div>
  <div><span>Source</span> <asp:DropDownList ID="ddlSource" runat="server" DataTextField="EquipmentName" DataValueField="ID" /></div>
  <div><asp:Label ID="lblEar" runat="server" Text="Ear" /></div>
  <div><uc:HTDateBox ID="HTDateBox1" runat="server" /></div>
  <div><span>Facility</span> <uc:LockableDDL ID="lckFacility" runat="server" /></div>
  <div><span>RScreener</span> <uc:LockableDDL ID="lckRScreener" runat="server" /></div>
  <div><span>LScreener</span> <uc:LockableDDL ID="lckLScreener" runat="server" /></div>
  <div><span>Type</span> <uc:LockableDDL ID="lckType" runat="server" /></div>
</div>
