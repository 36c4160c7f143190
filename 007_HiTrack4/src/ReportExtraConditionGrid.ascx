<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportExtraConditionGrid" %>
<div class="ReportExtraConditionGrid">
  <div><b>Advanced conditions</b>
    <asp:Button ID="btnAdd" runat="server" Text="Add" />
    <asp:Button ID="btnEdit" runat="server" Text="Edit" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" />
  </div>
  <asp:DataGrid ID="dgConditions" runat="server" AutoGenerateColumns="False" ShowHeader="False">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSel" runat="server" CommandName="SelectCondition" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      <asp:TemplateColumn><ItemTemplate><%# Eval("PrettySQL") %> <asp:Label ID="lblOR" runat="server" Text="OR" Font-Bold="True" /></ItemTemplate></asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
</div>
