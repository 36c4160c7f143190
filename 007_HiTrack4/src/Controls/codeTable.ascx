<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.codeTable" %>
<div class="codeTable">
  <div><asp:Label ID="lblError" runat="server" ForeColor="Red" /></div>
  <asp:DataGrid ID="dgCodeTable" runat="server" AutoGenerateColumns="False" AllowSorting="True">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImageBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      <asp:BoundColumn DataField="description" HeaderText="Description" SortExpression="description" />
      <asp:BoundColumn DataField="alt_code" HeaderText="Alternate Code" SortExpression="alt_code" />
      <asp:BoundColumn DataField="date_obsoleted" HeaderText="Obsoleted" SortExpression="date_obsoleted" DataFormatString="{0:d}" />
      <asp:BoundColumn DataField="visibility" Visible="False" />
      <asp:TemplateColumn HeaderText="Shown"><ItemTemplate><asp:CheckBox ID="chkShowed" runat="server" Enabled="False" /></ItemTemplate></asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
  <div>
    <input type="button" value="Add" onclick="var c = this.parentNode.querySelector('[id$=hidRefresh]').id.replace(/_hidRefresh$/, ''); var w = window.open('CodeTableDetail.aspx?mode=new&amp;clientid=' + c, 'PickListEdit', 'height=250,width=500,left=50,top=25,menubar=no, resizable=no,scrollbars=no,titlebar=yes,toolbar=no'); if (w) { w.focus(); }" />
    <asp:Button ID="btnEdit" runat="server" Text="Edit" Enabled="False" />
    <asp:Button ID="btnDelete" runat="server" Text="Delete" Enabled="False" />
    <input type="hidden" id="hidRefresh" runat="server" />
    <asp:Button ID="btnRefresh" runat="server" Text="Refresh" />
  </div>
</div>
