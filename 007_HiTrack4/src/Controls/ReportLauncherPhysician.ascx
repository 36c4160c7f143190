<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportLauncherPhysician" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<div class="ReportLauncherPhysician">
  <uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" />
  <div><span>Physicians</span> <asp:CheckBoxList ID="cblDoctors" runat="server" RepeatColumns="2" /></div>
  <div><span>Status</span> <asp:RadioButtonList ID="rdoStatus" runat="server" RepeatDirection="Horizontal"><asp:ListItem Value="All" Text="All statuses" Selected="True" /><asp:ListItem Value="Only" Text="Include only:" /></asp:RadioButtonList>
    <asp:CheckBoxList ID="cblStatus" runat="server" RepeatColumns="2" /></div>
  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" />
  <input type="hidden" id="hidReport" runat="server" />
  <input type="hidden" id="hidConditionChange" runat="server" />
  <div><asp:Button ID="btnReport" runat="server" Text="Generate Report" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /> <asp:Button ID="btnConditionChange" runat="server" Text="Apply Condition" style="display:none" /></div>
</div>
