<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.CustomFields" %>
<div class="CustomFields">
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:DataGrid ID="dgCustomFields" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Image Btn Select"><ItemTemplate><asp:ImageButton ID="ImageBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
  <div><input type="hidden" id="hidRefresh" runat="server" /></div>
  <div><asp:Button ID="btnRefresh" runat="server" Text="Refresh" /></div>
</div>
