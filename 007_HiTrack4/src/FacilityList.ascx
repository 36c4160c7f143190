<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FacilityList" %>
<div class="FacilityList">
  <asp:DataGrid ID="grdFacility" runat="server" AutoGenerateColumns="False" AllowPaging="True" PageSize="15">
    <SelectedItemStyle BackColor="#C8D8F0" />
    <Columns>
      <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      <asp:BoundColumn DataField="party_name" HeaderText="Facility" />
      <asp:BoundColumn DataField="alt_id" HeaderText="ID" />
      <asp:BoundColumn DataField="preferred_locator" HeaderText="Preferred Locator" />
      <asp:BoundColumn DataField="change_datetime" HeaderText="Changed" DataFormatString="{0:d}" />
      <asp:TemplateColumn HeaderText="Visible">
        <ItemTemplate>
          <asp:CheckBox ID="chkVisible" runat="server" Enabled="False" />
        </ItemTemplate>
      </asp:TemplateColumn>
    </Columns>
  </asp:DataGrid>
  <div>
    <asp:Button ID="btnNew" runat="server" Text="New Facility" />
    <asp:Button ID="btnEdit" runat="server" Text="Edit Facility" Enabled="False" />
    <asp:Button ID="btnAddEquip" runat="server" Text="Equipment" Enabled="False" />
  </div>
</div>
