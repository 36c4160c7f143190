<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportGeneralCondition" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<div class="ReportGeneralCondition">
  <div><b>Dates</b> <asp:RadioButtonList ID="radioListDate" runat="server" RepeatDirection="Horizontal">
    <asp:ListItem Value="B" Selected="True">Birth Date</asp:ListItem>
    <asp:ListItem Value="I">Inpatient Screening Date</asp:ListItem>
    <asp:ListItem Value="O">Outpatient Screening Date</asp:ListItem>
    <asp:ListItem Value="E">Entered Date</asp:ListItem>
  </asp:RadioButtonList></div>
  <div><span>From</span> <uc:HTDateBox ID="HTDBStartDate" runat="server" /> <span>To</span> <uc:HTDateBox ID="HTDBEndDate" runat="server" /></div>
  <div><span>Summary report</span> <asp:ListBox ID="listBoxRpt" runat="server" AutoPostBack="True" Rows="5">
    <asp:ListItem Selected="True">Flow Chart</asp:ListItem>
    <asp:ListItem>Hospital Summary</asp:ListItem>
    <asp:ListItem>Quarterly Report</asp:ListItem>
    <asp:ListItem>Technology Report</asp:ListItem>
    <asp:ListItem>Milestones Report</asp:ListItem>
  </asp:ListBox>
  <span>Data cleaning report</span> <asp:ListBox ID="listBoxDataCleaningRpt" runat="server" Rows="2">
    <asp:ListItem Selected="True">Duplicate Medical IDs</asp:ListItem>
    <asp:ListItem>Probable Duplicates</asp:ListItem>
  </asp:ListBox></div>
  <div><span>Birth Facility</span> <asp:DropDownList ID="ddlBirthFacility" runat="server" /></div>
  <div><span>Inp. Screening Site</span> <asp:DropDownList ID="ddlInpSite" runat="server" /></div>
  <div><span>Nursery</span> <asp:DropDownList ID="ddlNursery" runat="server" /></div>
  <div><span>Generate</span> <asp:RadioButtonList ID="RadioButtonList1" runat="server" AutoPostBack="True" RepeatDirection="Horizontal" RepeatLayout="Flow">
    <asp:ListItem Selected="True">Single</asp:ListItem>
    <asp:ListItem>Multiple</asp:ListItem>
  </asp:RadioButtonList>
  <span>Group by option</span> <asp:DropDownList ID="ddlGroupByOptions" runat="server" Enabled="False">
    <asp:ListItem>Birth Facility</asp:ListItem>
    <asp:ListItem>Inpatient Screening Site</asp:ListItem>
  </asp:DropDownList></div>
  <div><span>Technology</span> <asp:RadioButtonList ID="RadiolistTestType" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
    <asp:ListItem Value="All" Selected="True">Any technology</asp:ListItem>
    <asp:ListItem Value="ABR">A-ABR Only</asp:ListItem>
    <asp:ListItem Value="OAE">OAE Only</asp:ListItem>
    <asp:ListItem Value="OAEABR">A-ABR and OAE</asp:ListItem>
  </asp:RadioButtonList>
  <span>for</span> <asp:DropDownList ID="ddlTestTypeStage" runat="server">
    <asp:ListItem Value="BBBBBBBB-FA1C-4398-9230-045D3CE59643">Inpatient</asp:ListItem>
    <asp:ListItem Value="BBBBBBBB-FA1C-4398-9230-045D3CE59652">Outpatient</asp:ListItem>
  </asp:DropDownList></div>
  <div><span>Include Contact Info?</span> <asp:RadioButtonList ID="RadiolistContact" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
    <asp:ListItem Value="Y">Yes</asp:ListItem>
    <asp:ListItem Value="N" Selected="True">No</asp:ListItem>
  </asp:RadioButtonList></div>
  <div><span>Include report explanation</span> <asp:RadioButtonList ID="RadiolistMethodDesc" runat="server" RepeatDirection="Horizontal" RepeatLayout="Flow">
    <asp:ListItem Value="Y" Selected="True">Yes</asp:ListItem>
    <asp:ListItem Value="N">No</asp:ListItem>
  </asp:RadioButtonList></div>
</div>
