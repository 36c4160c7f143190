<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.Transitions" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<div class="Transitions">
  <div><span>Errors</span> <asp:TextBox ID="txtErrors" runat="server" /></div>
  <div><asp:Label ID="lblTitle" runat="server" /></div>
  <div><asp:Label ID="lblClickAStageMessage" runat="server" /></div>
  <div><asp:Label ID="lblReason" runat="server" Text="Reason" /></div>
  <div><span>Reason For Manual</span> <asp:TextBox ID="txtReasonForManual" runat="server" /></div>
  <div><asp:CheckBox ID="chkMoveThruProtocol" runat="server" Text="Move Thru Protocol" /></div>
  <div><asp:Button ID="btnYesManual" runat="server" Text="Yes Manual" Visible="False" /></div>
  <div><asp:Image ID="imgProtocolLeters" runat="server" /></div>
  <div><asp:Button ID="btnNoManual" runat="server" Text="No Manual" Visible="False" /></div>
  <div><asp:CheckBox ID="chkFilterActions" runat="server" Text="Filter Actions" AutoPostBack="True" /></div>
  <div><b>Xns</b><br /><asp:DataGrid ID="dgdXns" runat="server" DataKeyField="code">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Label ID="lblXnHistory" runat="server" Text="Xn History" /></div>
  <div><b>Xn History</b><br /><asp:DataGrid ID="dgdXnHistory" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:EditCommandColumn EditText="Edit" UpdateText="Update" CancelText="Cancel" />
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Label ID="lblNoHistory" runat="server" Text="No History" /></div>
  <div><span>Edit Note</span> <asp:TextBox ID="txtEditNote" runat="server" /></div>
  <div><asp:Button ID="btnSaveNote" runat="server" Text="Save Note" /></div>
  <div><asp:Button ID="btnCancelNote" runat="server" Text="Cancel Note" /></div>
  <div><span>Ht datebox</span> <uc:HTDateBox ID="ht_datebox" runat="server" /></div>
</div>
