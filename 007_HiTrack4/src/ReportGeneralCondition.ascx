<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportGeneralCondition" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<div class="ReportGeneralCondition">
  <div><span>Radio List Date</span> <asp:RadioButtonList ID="radioListDate" runat="server" /></div>
  <div><span>List Box Rpt</span> <asp:ListBox ID="listBoxRpt" runat="server" AutoPostBack="True" /></div>
  <div><span>List Box Data Cleaning Rpt</span> <asp:ListBox ID="listBoxDataCleaningRpt" runat="server" /></div>
  <div><span>Birth Facility</span> <asp:DropDownList ID="ddlBirthFacility" runat="server" /></div>
  <div><span>Inp Site</span> <asp:DropDownList ID="ddlInpSite" runat="server" /></div>
  <div><span>Nursery</span> <asp:DropDownList ID="ddlNursery" runat="server" /></div>
  <div><span>Radio Button List1</span> <asp:RadioButtonList ID="RadioButtonList1" runat="server" AutoPostBack="True" /></div>
  <div><span>Group By Options</span> <asp:DropDownList ID="ddlGroupByOptions" runat="server" /></div>
  <div><span>Radiolist Test Type</span> <asp:RadioButtonList ID="RadiolistTestType" runat="server" /></div>
  <div><span>Test Type Stage</span> <asp:DropDownList ID="ddlTestTypeStage" runat="server" /></div>
  <div><span>Radiolist Contact</span> <asp:RadioButtonList ID="RadiolistContact" runat="server" /></div>
  <div><span>Radiolist Method Desc</span> <asp:RadioButtonList ID="RadiolistMethodDesc" runat="server" /></div>
  <div><uc:HTDateBox ID="HTDBStartDate" runat="server" /></div>
  <div><uc:HTDateBox ID="HTDBEndDate" runat="server" /></div>
</div>
