<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.MedicalPerson" %>
<div class="MedicalPerson">
  <div><asp:Label ID="lblSubTitle" runat="server" /></div>
  <div><span>Sys Use Type</span> <asp:DropDownList ID="ddlSysUseType" runat="server" AutoPostBack="True" /></div>
  <div><asp:Label ID="lblSearch" runat="server" /></div>
  <div><span>Search</span> <asp:TextBox ID="txtSearch" runat="server" /></div>
  <div><asp:Button ID="btnRefresh" runat="server" Text="Refresh" /></div>
  <div><asp:CheckBox ID="chkExcludeHidden" runat="server" Text="Exclude Hidden" /></div>
  <div><asp:Button ID="btnAdd" runat="server" Text="Add" /></div>
  <div><asp:Button ID="btnAddOrganization" runat="server" Text="Add Organization" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:Button ID="btnPrintLists" runat="server" Text="Print Lists" /></div>
  <div><asp:DataGrid ID="grdMedPerson" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Showed"><ItemTemplate><asp:CheckBox ID="chkShowed" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
</div>
