<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ScreeningEntryPage" %>
<%@ Register TagPrefix="uc" TagName="BabyScreenForm" Src="~/BabyScreenForm.ascx" %>
<%@ Register TagPrefix="uc" TagName="MCResults" Src="~/MCResults.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Screening Entry Page</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Screening Entry Page</h3>
    <div><span>Code Table</span> <asp:DropDownList ID="ddlCodeTable" runat="server" /></div>
    <div><uc:BabyScreenForm ID="BabyScreenForm1" runat="server" /></div>
    <div><asp:Label ID="lblMostConcResults" runat="server" /></div>
    <div><uc:MCResults ID="MCResults1" runat="server" /></div>
    <div><asp:Button ID="btnOverrideMCRs" runat="server" Text="Override MCRs" /></div>
    <div><asp:Button ID="btnResetMCRs" runat="server" Text="Reset MCRs" /></div>
    <div><asp:Panel ID="pnlMCResults" runat="server"></asp:Panel></div>
    <div><asp:Panel ID="pnlMCROverride" runat="server"></asp:Panel></div>
    <div><span>IPMCRHead</span> <asp:DropDownList ID="ddlIPMCRHead" runat="server" /></div>
    <div><span>OPMCRHead</span> <asp:DropDownList ID="ddlOPMCRHead" runat="server" /></div>
    <div><span>IPMCRRight</span> <asp:DropDownList ID="ddlIPMCRRight" runat="server" /></div>
    <div><span>OPMCRRight</span> <asp:DropDownList ID="ddlOPMCRRight" runat="server" /></div>
    <div><span>IPMCRLeft</span> <asp:DropDownList ID="ddlIPMCRLeft" runat="server" /></div>
    <div><span>OPMCRLeft</span> <asp:DropDownList ID="ddlOPMCRLeft" runat="server" /></div>
    <div><asp:CheckBox ID="chkOverrideIP" runat="server" Text="Override IP" AutoPostBack="True" /></div>
    <div><asp:CheckBox ID="chkOverrideOP" runat="server" Text="Override OP" AutoPostBack="True" /></div>
  </form>
</body>
</html>
