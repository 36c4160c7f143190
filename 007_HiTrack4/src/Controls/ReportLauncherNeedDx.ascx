<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportLauncherNeedDx" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<div class="ReportLauncherNeedDx">
  <uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" />
  <div><span>Recommended actions</span> <asp:CheckBoxList ID="cblActionType" runat="server" RepeatColumns="2" /></div>
  <div><asp:CheckBox ID="cbIncludeNotes" runat="server" Text="Include notes" /> <asp:CheckBox ID="cbDefaultCriteria" runat="server" Text="Reminder (default) criteria" Checked="true" /></div>
  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" />
  <input type="hidden" id="hidReport" runat="server" />
  <input type="hidden" id="hidConditionChange" runat="server" />
  <div><asp:Button ID="btnReport" runat="server" Text="Generate Report" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /> <asp:Button ID="btnConditionChange" runat="server" Text="Apply Condition" style="display:none" /></div>
</div>
