<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ManualMergeDetail" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Manual Merge Detail</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Manual Merge Detail</h3>
    <div><asp:Button ID="btnUseThisCandidate" runat="server" Text="Use This Candidate" /></div>
    <div><b>Field Values</b><br /><asp:DataGrid ID="dgdFieldValues" runat="server" AutoGenerateColumns="False">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
        <asp:BoundColumn DataField="field_name" HeaderText="Field" />
        <asp:BoundColumn DataField="field_value" HeaderText="Value" />
        <asp:BoundColumn DataField="flag" />
        <asp:BoundColumn DataField="overwrite_option" HeaderText="Overwrite" />
        <asp:TemplateColumn HeaderText="Overwrite" Visible="False"><ItemTemplate> <asp:CheckBox ID="chkUserOverwrite" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
      </Columns>
    </asp:DataGrid></div>
    <div><b>Candidates</b><br /><asp:DataGrid ID="dgdCandidates" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" /></asp:DataGrid></div>
    <div><asp:Label ID="lblEditMessage" runat="server" /></div>
    <asp:Panel ID="fraFix" runat="server" Visible="False">
    <div><span>Fix</span> <asp:TextBox ID="txtFix" runat="server" /></div>
    <div><asp:Button ID="btnFix" runat="server" Text="Fix" /></div>
    </asp:Panel>
    <asp:Panel ID="fraCandidateControls" runat="server">
    <div><asp:Button ID="btnPrevCandidate" runat="server" Text="Prev Candidate" /></div>
    <div><asp:Button ID="btnNextCandidate" runat="server" Text="Next Candidate" /></div>
    <div><asp:Label ID="lblCandidates" runat="server" /></div>
    <div><asp:Button ID="btnDiscardCandidates" runat="server" Text="Discard Candidates" /></div>
    </asp:Panel>
    <div><asp:CheckBox ID="chkEnableUserOverwrite" runat="server" Text="Enable User Overwrite" AutoPostBack="True" /></div>
    <div><asp:Button ID="btnDiscardMergeRow" runat="server" Text="Discard Merge Row" /></div>
    <div><asp:Button ID="btnJustAddNew" runat="server" Text="Just Add New" /></div>
    <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
  </form>
</body>
</html>
