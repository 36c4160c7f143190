<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportLauncherDataCleaning" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<div class="ReportLauncherDataCleaning">
  <uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" />

  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" />
  <input type="hidden" id="hidReport" runat="server" />
  <input type="hidden" id="hidConditionChange" runat="server" />
  <div><asp:Button ID="btnReport" runat="server" Text="Generate Report" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /> <asp:Button ID="btnConditionChange" runat="server" Text="Apply Condition" style="display:none" /></div>
</div>
