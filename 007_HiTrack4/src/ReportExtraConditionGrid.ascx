<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportExtraConditionGrid" %>
<div class="ReportExtraConditionGrid">
  <div><asp:Button ID="btnAdd" runat="server" Text="Add" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:DataGrid ID="dgConditions" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="OR"><ItemTemplate><asp:Label ID="lblOR" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:TemplateColumn HeaderText="Img Btn Sel"><ItemTemplate><asp:ImageButton ID="ImgBtnSel" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SelectCondition" Text="Select Condition" />
      </Columns>
    </asp:DataGrid></div>
</div>
