<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportLauncherUserDefinedReport" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="UserDefinedReportColumnDefinitions" Src="~/UserDefinedReportColumnDefinitions.ascx" %>
<%@ Register TagPrefix="uc" TagName="UserDefinedReportSelectionCriteria" Src="~/UserDefinedReportSelectionCriteria.ascx" %>
<%@ Register TagPrefix="uc" TagName="UserDefinedReportSorting" Src="~/UserDefinedReportSorting.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>User Defined Report Selection Criteria</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>User Defined Report Selection Criteria</h3>
    <div><span>Report Name</span> <asp:TextBox ID="txtReportName" runat="server" Columns="50" /></div>
    <iewc:TabStrip ID="tsState" runat="server" TargetID="TabPages">
      <iewc:Tab Text="Columns" />
      <iewc:Tab Text="Sorting" />
      <iewc:Tab Text="Selection Criteria" />
    </iewc:TabStrip>
    <iewc:MultiPage ID="TabPages" runat="server">
      <iewc:PageView runat="server"><uc:UserDefinedReportColumnDefinitions ID="reportElements" runat="server" /></iewc:PageView>
      <iewc:PageView runat="server"><uc:UserDefinedReportSorting ID="reportSort" runat="server" /></iewc:PageView>
      <iewc:PageView runat="server"><uc:UserDefinedReportSelectionCriteria ID="report_launcher" runat="server" /></iewc:PageView>
    </iewc:MultiPage>
    <div>
      <asp:Button ID="btnGenerate" runat="server" Text="Generate Report" />
      <asp:Button ID="btnSave" runat="server" Text="Save" />
      <asp:Button ID="btnCancel" runat="server" Text="Cancel" />
    </div>
    </td></tr></table>
  </form>
</body>
</html>
