<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UserDefinedReportSelectionCriteria" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<div class="UserDefinedReportSelectionCriteria">
  <div><uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" /></div>
  <div><uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" /></div>
  <div><input type="hidden" id="hidReport" runat="server" /></div>
  <div><asp:Button ID="btnReport" runat="server" Text="Report" /></div>
  <div><input type="hidden" id="hidConditionChange" runat="server" /></div>
  <div><asp:Button ID="btnConditionChange" runat="server" Text="Condition Change" /></div>
</div>
