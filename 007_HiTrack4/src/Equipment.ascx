<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Equipment" %>
<div class="Equipment">
  <div><span>Equip Type</span> <asp:DropDownList ID="ddlEquipType" runat="server" /></div>
  <div><span>Equip Name</span> <asp:TextBox ID="txtEquipName" runat="server" /></div>
  <div><span>Path</span> <asp:TextBox ID="txtPath" runat="server" /></div>
  <div><asp:Button ID="btnEquipAdd" runat="server" Text="Add" /></div>
  <div><asp:Button ID="btnEquipCancel" runat="server" Text="Equip Cancel" /></div>
  <div><asp:Button ID="btnEquipEdit" runat="server" Text="Equip Edit" /></div>
  <div><asp:Button ID="btnEquipDel" runat="server" Text="Equip Del" /></div>
  <div><b>Facility Equip</b><br /><asp:DataGrid ID="grdFacilityEquip" runat="server" AllowPaging="True">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Img Btn Select" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
</div>
