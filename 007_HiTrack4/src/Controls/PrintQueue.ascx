<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.PrintQueue" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<div class="PrintQueue">
  <div><asp:Panel ID="panelBabyLetters" runat="server"></asp:Panel></div>
  <div><asp:DataGrid ID="grdPending" runat="server" AllowSorting="True"></asp:DataGrid></div>
  <div><asp:Panel ID="panelHelperButtons" runat="server"></asp:Panel></div>
  <div><asp:Button ID="btnAlltoPrint" runat="server" Text="Allto Print" /></div>
  <div><asp:Button ID="btnAllNeverPrint" runat="server" Text="All Never Print" /></div>
  <div><asp:Button ID="btnResetPrint" runat="server" Text="Reset Print" /></div>
  <div><asp:CheckBox ID="cbxIncludeIndDx" runat="server" Text="Cbx Include Ind Dx" /></div>
  <div><asp:Button ID="btnProcessPending" runat="server" Text="Process Pending" /></div>
  <div><asp:Panel ID="panelVerifyPrint" runat="server"></asp:Panel></div>
  <div><asp:Button ID="btnYes" runat="server" Text="Yes" /></div>
  <div><asp:Button ID="btnNo" runat="server" Text="No" /></div>
  <div><asp:Button ID="btnHistoryReload" runat="server" Text="History Reload" /></div>
  <div><asp:DataGrid ID="grdHistory" runat="server" AllowPaging="True" AllowSorting="True">
      <Columns>
        <asp:TemplateColumn HeaderText="Miss File Ico"><ItemTemplate><asp:Image ID="missFileIco" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:TemplateColumn HeaderText="Pending"><ItemTemplate><asp:CheckBox ID="cbPending" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Panel ID="pnlArchiveWarning" runat="server"></asp:Panel></div>
  <div><asp:Panel ID="pnlDeceasedWarning" runat="server"></asp:Panel></div>
  <div><asp:Button ID="btnProcessHistory" runat="server" Text="Process History" /></div>
  <div><asp:Panel ID="panelProcess" runat="server"></asp:Panel></div>
  <div><asp:Panel ID="Panel3" runat="server"></asp:Panel></div>
  <div><asp:Panel ID="Panel2" runat="server"></asp:Panel></div>
  <div><uc:HTDateBox ID="HistoryStartDate" runat="server" /></div>
  <div><uc:HTDateBox ID="HistoryEndDate" runat="server" /></div>
</div>
