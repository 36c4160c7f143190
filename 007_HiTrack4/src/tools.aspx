<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Tools" %>
<%@ Register TagPrefix="uc" TagName="ChangeLog" Src="~/ChangeLog.ascx" %>
<%@ Register TagPrefix="uc" TagName="Context" Src="~/Controls/Context.ascx" %>
<%@ Register TagPrefix="uc" TagName="FileCabinet" Src="~/Controls/FileCabinet.ascx" %>
<%@ Register TagPrefix="uc" TagName="FixUnknownCodes" Src="~/FixUnknownCodes.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>HI*TRACK Tools</title></head>
<body>
  <form id="mainForm" runat="server">
    <uc:Context ID="mainContext" runat="server" />
    <table width="100%"><tr><td valign="top" width="220">
      <uc:FileCabinet ID="FileCabinet1" runat="server" />
    </td><td valign="top">
    <h3>HI*TRACK Tools</h3>
    <iewc:TabStrip ID="tsSetup" runat="server" TargetID="TabPages">
      <iewc:Tab Text="Program Information" />
      <iewc:Tab Text="Change Log" />
      <iewc:Tab Text="Unknown Codes" />
      <iewc:Tab Text="Database History" />
    </iewc:TabStrip>
    <iewc:MultiPage ID="TabPages" runat="server">
      <iewc:PageView runat="server">
        <p>This utility will export your program information to a file for transfer into another installation or for other screening machine software.</p>
        <asp:Button ID="btnExportProgInfo" runat="server" Text="Export Program Information" />
        <asp:HyperLink ID="hlProgInfoZip" runat="server" Text="Download the program information file" Visible="False" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <uc:ChangeLog ID="ChangeLog" runat="server" />
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:Panel ID="pnlFixUCs" runat="server" style='<%# GetVisibiltyForFixUC() %>'>
          <p>HI*TRACK will create unknown code placeholders when importing data with unknown values. Use this tool to resolve these placeholders.</p>
          <uc:FixUnknownCodes ID="FixUnknownCodes" runat="server" />
        </asp:Panel>
      </iewc:PageView>
      <iewc:PageView runat="server">
        <asp:Button ID="btnDatabaseHistory" runat="server" Text="Show Database History" />
      </iewc:PageView>
    </iewc:MultiPage>
    </td></tr></table>
  </form>
</body>
</html>
