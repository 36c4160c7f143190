<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.DxTests" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="DxTest" Src="~/Controls/DxTest.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileFolder" Src="~/FileFolder.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Dx Tests</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <div class="BabyNav" style="padding:4px; background:#eee;">
      <a href="BabySummary2.aspx">Overview</a> | <a href="BabyDetail.aspx">Details</a> | <a href="ScreeningEntryPage.aspx">Screening</a> |
      <a href="DxTests.aspx">Diagnostics</a> | <a href="ShowAudiogram.aspx">Audiograms</a> | <a href="Popups/AddAmplification.aspx" target="_blank">Amplification</a> |
      <a href="HearingDisposition.aspx">Hearing Disposition</a> | <a href="RiskIndicators.aspx">Risk Indicators</a> |
      <a href="EIServices.aspx">EI Services</a> | <a href="RecomAction.aspx">Recommended Actions</a> | <a href="BabyLetters.aspx">Letters</a> |
      <a href="BabyMaintenance1.aspx">Tracking History</a> | <a href="ManualTransition.aspx">Transitions</a> | <a href="BabyTransfer.aspx">Transfer</a>
    </div>
    <h3>Dx Tests</h3>
    <div><uc:DxTest ID="DxTest1" runat="server" /></div>
    <div><uc:FileFolder ID="babyFileFolder" runat="server" /></div>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    </td></tr></table>
  </form>
</body>
</html>
