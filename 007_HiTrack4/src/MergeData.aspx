<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.MergeData" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Import and Merge Data</title></head>
<body>
  <form id="mainForm" runat="server" enctype="multipart/form-data">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>Import and Merge Data</h3>
    <div><asp:Label ID="lblImportMessage" runat="server" /></div>
    <iewc:TabStrip ID="tsUpload" runat="server" TargetID="TabPages">
      <iewc:Tab Text="Import and Merge" />
      <iewc:Tab Text="Merge History" />
    </iewc:TabStrip>
    <iewc:MultiPage ID="TabPages" runat="server">
      <iewc:PageView runat="server">
        <asp:Panel ID="pnlImport" runat="server" style='<%# GetVisibiltyForTable() %>'>
        <div><asp:Label ID="Label1" runat="server" Text="Merge source" /> <asp:DropDownList ID="ddlMergeEquipment" runat="server" AutoPostBack="True" /></div>
        <div><asp:Label ID="lblExistingFileInfo" runat="server" /></div>
        <asp:Panel ID="upload_file_panel" runat="server">
          <input type="file" id="fupUpload" runat="server" /> <asp:Button ID="btnUploadFile" runat="server" Text="Upload File" />
        </asp:Panel>
        <div>
          <asp:Button ID="btnStartImport" runat="server" Text="Start Import" />
          <asp:Button ID="btnStartMerge" runat="server" Text="Start Merge" Enabled="False" />
          <asp:Button ID="btnStartOver" runat="server" Text="Start Over" />
        </div>
        </asp:Panel>
        <div><asp:Label ID="Label2" runat="server" /></div>
        <b>Merge Report</b><br /><asp:DataGrid ID="dgdMergeReport" runat="server"></asp:DataGrid>
        <div><asp:Label ID="Label3" runat="server" /></div>
        <b>Status Counts</b><br /><asp:DataGrid ID="dgdStatusCounts" runat="server"><Columns><asp:ButtonColumn Text="Review" CommandName="Review" /></Columns></asp:DataGrid>
        <div>
          <asp:Button ID="btnClearAndGo" runat="server" Text="Review Batch" Visible="False" />
          <asp:Button ID="btnWordOnPending" runat="server" Text="Pending Letters" />
        </div>
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:DataGrid ID="dgdHistory" runat="server"></asp:DataGrid>
        <asp:Button ID="btnClearHistory" runat="server" Text="Clear History" />
      </iewc:PageView>
    </iewc:MultiPage>
    <asp:DropDownList ID="ddlCodeTable" runat="server" Visible="False" />
    </td></tr></table>
  </form>
</body>
</html>
