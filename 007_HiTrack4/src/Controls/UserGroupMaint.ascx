<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.UserGroupMaint" %>
<div class="UserGroupMaint">
  <div><asp:Button ID="btnNewGroup" runat="server" Text="New Group" /></div>
  <div><asp:Button ID="btnEditGroup" runat="server" Text="Edit Group" /></div>
  <div><asp:Button ID="btnRemoveGroup" runat="server" Text="Remove Group" /></div>
  <div><asp:DataGrid ID="dgGroups" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
  <div><asp:ImageButton ID="ImageButton1" runat="server" AlternateText="Image Button1" /></div>
</div>
