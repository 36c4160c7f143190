<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.UserMaint" %>
<%@ Register TagPrefix="uc" TagName="NumericUpDown" Src="~/Controls/UpDown/NumericUpDown.ascx" %>
<div class="UserMaint">
  <div><asp:Button ID="btnNewUser" runat="server" Text="New User" /></div>
  <div><asp:Button ID="btnEditUser" runat="server" Text="Edit User" /></div>
  <div><asp:Button ID="btnChangePassword" runat="server" Text="Change Password" /></div>
  <div><asp:Button ID="btnRemoveUser" runat="server" Text="Remove User" /></div>
  <div><b>HTUsers</b><br /><asp:DataGrid ID="dgHTUsers" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><span>Num Password Expired Days</span> <uc:NumericUpDown ID="numPasswordExpiredDays" runat="server" /></div>
  <div><asp:Button ID="btnSavePasswordExpiration" runat="server" Text="Save Password Expiration" /></div>
  <div><asp:Label ID="lblError" runat="server" /></div>
</div>
