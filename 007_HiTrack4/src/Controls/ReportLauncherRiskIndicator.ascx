<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportLauncherRiskIndicator" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<div class="ReportLauncherRiskIndicator">
  <uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" />
  <div><span>Risk Indicators</span> <asp:RadioButtonList ID="rdoRisks" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="All" Text="All risk indicators" Selected="True" /><asp:ListItem Value="Only" Text="Include only:" /></asp:RadioButtonList>
    <asp:CheckBoxList ID="cblRisks" runat="server" RepeatColumns="2" /></div>
  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" />
  <input type="hidden" id="hidReport" runat="server" />
  <input type="hidden" id="hidConditionChange" runat="server" />
  <div><asp:Button ID="btnReport" runat="server" Text="Generate Report" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /> <asp:Button ID="btnConditionChange" runat="server" Text="Apply Condition" style="display:none" /></div>
</div>
