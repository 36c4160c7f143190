<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ScreeningEntryPage" %>
<%@ Register TagPrefix="uc" TagName="BabyScreenForm" Src="~/BabyScreenForm.ascx" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="MCResults" Src="~/MCResults.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Screening Entry Page</title></head>
<body>
  <form id="Form1" runat="server">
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
    <h3>Screening Entry Page</h3>
    <div><asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" /></div>
    <div><uc:BabyScreenForm ID="BabyScreenForm1" runat="server" /></div>
    <div><asp:Label ID="lblMostConcResults" runat="server" /></div>
    <asp:Panel ID="pnlMCResults" runat="server">
    <div><uc:MCResults ID="MCResults1" runat="server" /></div>
    </asp:Panel>
    <div><asp:Button ID="btnOverrideMCRs" runat="server" Text="Override MCRs" /></div>
    <div><asp:Button ID="btnResetMCRs" runat="server" Text="Reset MCRs" Visible="False" /></div>
    <asp:Panel ID="pnlMCROverride" runat="server" Visible="False">
    <div><span>IPMCRHead</span> <asp:DropDownList ID="ddlIPMCRHead" runat="server" /></div>
    <div><span>OPMCRHead</span> <asp:DropDownList ID="ddlOPMCRHead" runat="server" /></div>
    <div><span>IPMCRRight</span> <asp:DropDownList ID="ddlIPMCRRight" runat="server" /></div>
    <div><span>OPMCRRight</span> <asp:DropDownList ID="ddlOPMCRRight" runat="server" /></div>
    <div><span>IPMCRLeft</span> <asp:DropDownList ID="ddlIPMCRLeft" runat="server" /></div>
    <div><span>OPMCRLeft</span> <asp:DropDownList ID="ddlOPMCRLeft" runat="server" /></div>
    <div><asp:CheckBox ID="chkOverrideIP" runat="server" Text="Override IP" AutoPostBack="True" /></div>
    <div><asp:CheckBox ID="chkOverrideOP" runat="server" Text="Override OP" AutoPostBack="True" /></div>
    </asp:Panel>
    </td></tr></table>
  </form>
</body>
</html>
