<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportLauncherHearing1" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraConditionGrid" Src="~/ReportExtraConditionGrid.ascx" %>
<%@ Register TagPrefix="uc" TagName="ReportGeneralCondition" Src="~/ReportGeneralCondition.ascx" %>
<div class="ReportLauncherHearing1">
  <div><input type="hidden" id="hidReport" runat="server" /></div>
  <div><asp:Button ID="btnReport" runat="server" Text="Report" /></div>
  <div><input type="hidden" id="hidConditionChange" runat="server" /></div>
  <div><asp:Button ID="btnConditionChange" runat="server" Text="Condition Change" /></div>
  <div><asp:CheckBox ID="chkOnlyIncludeConfirmed" runat="server" Text="Only Include Confirmed" /></div>
  <div><asp:CheckBox ID="chkIncludeNormal" runat="server" Text="Include Normal" /></div>
  <div><asp:CheckBox ID="chkIncludeSuspected" runat="server" Text="Include Suspected" /></div>
  <div><span>Rdo Loss Type</span> <asp:RadioButtonList ID="rdoLossType" runat="server" AutoPostBack="True" /></div>
  <div><span>List Loss Type</span> <asp:CheckBoxList ID="listLossType" runat="server" /></div>
  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" /></div>
  <div><uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" /></div>
</div>
