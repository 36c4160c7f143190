<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.codeTable" %>
<div class="codeTable">
  <div><asp:Label ID="lblError" runat="server" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:DataGrid ID="dgCodeTable" runat="server" AllowSorting="True">
      <Columns>
        <asp:TemplateColumn HeaderText="Image Btn Select"><ItemTemplate><asp:Label ID="ImageBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:TemplateColumn HeaderText="Showed"><ItemTemplate><asp:CheckBox ID="chkShowed" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
  <div><input type="hidden" id="hidRefresh" runat="server" /></div>
  <div><asp:Button ID="btnRefresh" runat="server" Text="Refresh" /></div>
</div>
