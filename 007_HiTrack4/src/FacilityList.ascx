<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FacilityList" %>
<div class="FacilityList">
  <div><asp:Button ID="btnNew" runat="server" Text="New" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:Button ID="btnAddEquip" runat="server" Text="Add Equip" /></div>
  <div><asp:DataGrid ID="grdFacility" runat="server" AllowPaging="True">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
</div>
