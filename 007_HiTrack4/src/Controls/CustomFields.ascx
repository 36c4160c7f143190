<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.CustomFields" %>
<div class="CustomFields">
  <div><input type="button" value="Add" onclick="var w = window.open('CustomFieldsDetail.aspx?mode=new', 'CustomFieldEdit', 'height=300,width=550,left=50,top=25,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no'); if (w) { w.focus(); }" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><b>Custom Fields</b><br /><asp:DataGrid ID="dgCustomFields" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImageBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><input type="hidden" id="hidRefresh" runat="server" /></div>
  <div><asp:Button ID="btnRefresh" runat="server" Text="Refresh" /></div>
</div>
