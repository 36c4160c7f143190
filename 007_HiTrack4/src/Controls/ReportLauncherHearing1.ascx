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
  <div><span>Type of loss</span> <asp:RadioButtonList ID="rdoLossType" runat="server" AutoPostBack="True" RepeatDirection="Horizontal" RepeatLayout="Flow"><asp:ListItem Selected="True">All types</asp:ListItem><asp:ListItem>Only these types:</asp:ListItem></asp:RadioButtonList></div>
  <div><asp:CheckBoxList ID="listLossType" runat="server" Enabled="False" RepeatColumns="3" /></div>
  <div><span>Sort By</span> <asp:DropDownList ID="ddlSortBy" runat="server" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><uc:ReportGeneralCondition ID="ReportGeneralCondition1" runat="server" /></div>
  <div><uc:ReportExtraConditionGrid ID="ReportExtraConditionGrid1" runat="server" /></div>
</div>
