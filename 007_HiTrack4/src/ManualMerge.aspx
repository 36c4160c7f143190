<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ManualMerge" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title><%= getPageTitle() %></title><script type="text/javascript">
  function DisableBtn(b) { b.disabled = true; }
</script>
</head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3><%= getPageTitle() %></h3>
    <div><asp:Label ID="lblMessage" runat="server" /></div>
    <div><b>Status Counts</b><br /><asp:DataGrid ID="dgdStatusCounts" runat="server">
      <Columns><asp:ButtonColumn Text="Select" CommandName="Select" /></Columns>
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
    <div><asp:Label ID="lblRowLimit" runat="server" /></div>
    <div><b>Merge Data</b><br /><asp:DataGrid ID="dgdMergeData" runat="server">
      <Columns><asp:ButtonColumn Text="Details" CommandName="Details" /></Columns>
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
    <div><asp:Button ID="btnMergeExisting" runat="server" Text="Merge Existing" /></div>
    <div><asp:Button ID="btnCleanMergeDB" runat="server" Text="Clean Merge DB" /></div>
    </td></tr></table>
  </form>
</body>
</html>
