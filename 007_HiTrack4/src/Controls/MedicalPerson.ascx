<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.MedicalPerson" %>
<div class="MedicalPerson">
  <div><asp:Label ID="lblSubTitle" runat="server" Font-Bold="True" /></div>
  <div><span>Type</span> <asp:DropDownList ID="ddlSysUseType" runat="server" AutoPostBack="True" /></div>
  <div><asp:Label ID="lblSearch" runat="server" Text="Search" /> <asp:TextBox ID="txtSearch" runat="server" />
    <asp:CheckBox ID="chkExcludeHidden" runat="server" Text="Exclude hidden" />
    <asp:Button ID="btnRefresh" runat="server" Text="Refresh" /></div>
  <asp:DataGrid ID="grdMedPerson" runat="server" AutoGenerateColumns="False">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:ButtonColumn CommandName="Select" Text="Select" />
      <asp:BoundColumn DataField="FullName" HeaderText="Name" />
      <asp:BoundColumn DataField="alt_id" HeaderText="ID" />
      <asp:BoundColumn DataField="job_title" HeaderText="Title" />
      <asp:BoundColumn DataField="organization" HeaderText="Organization" />
      <asp:BoundColumn DataField="visibility" Visible="False" />
      <asp:TemplateColumn HeaderText="Shown"><ItemTemplate><asp:CheckBox ID="chkShowed" runat="server" Enabled="False" /></ItemTemplate></asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
  <div>
    <asp:Button ID="btnAdd" runat="server" Text="Add Person" />
    <asp:Button ID="btnAddOrganization" runat="server" Text="Add Organization" />
    <asp:Button ID="btnEdit" runat="server" Text="Edit" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
    <asp:Button ID="btnPrintLists" runat="server" Text="Print List" />
  </div>
</div>
