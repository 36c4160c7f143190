<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MergeData" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Import and Merge Data</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Import and Merge Data</h3>
    <div><asp:Label ID="lblImportMessage" runat="server" /></div>
    <div><asp:Label ID="Label1" runat="server" /></div>
    <div><span>Merge Equipment</span> <asp:DropDownList ID="ddlMergeEquipment" runat="server" AutoPostBack="True" /></div>
    <div><asp:Label ID="lblExistingFileInfo" runat="server" /></div>
    <div><asp:Panel ID="upload_file_panel" runat="server"></asp:Panel></div>
    <div><input type="file" id="fupUpload" runat="server" /></div>
    <div><asp:Button ID="btnStartOver" runat="server" Text="Start Over" /></div>
    <div><asp:Button ID="btnUploadFile" runat="server" Text="Upload File" /></div>
    <div><asp:Button ID="btnStartImport" runat="server" Text="Start Import" /></div>
    <div><asp:Button ID="btnStartMerge" runat="server" Text="Start Merge" /></div>
    <div><asp:DataGrid ID="dgdMergeReport" runat="server"></asp:DataGrid></div>
    <div><asp:DataGrid ID="dgdStatusCounts" runat="server"></asp:DataGrid></div>
    <div><asp:Button ID="btnClearAndGo" runat="server" Text="Clear And Go" /></div>
    <div><asp:Button ID="btnWordOnPending" runat="server" Text="Word On Pending" /></div>
    <div><asp:DataGrid ID="dgdHistory" runat="server"></asp:DataGrid></div>
    <div><asp:Button ID="btnClearHistory" runat="server" Text="Clear History" /></div>
    <div><span>Code Table</span> <asp:DropDownList ID="ddlCodeTable" runat="server" /></div>
    <div><asp:Label ID="Label3" runat="server" /></div>
    <div><asp:Label ID="Label2" runat="server" /></div>
    </td></tr></table>
  </form>
</body>
</html>
