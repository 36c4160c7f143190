<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.UserMaint" %>
<%@ Register TagPrefix="uc" TagName="NumericUpDown" Src="~/Controls/UpDown/NumericUpDown.ascx" %>
<div class="UserMaint">
  <div><asp:Button ID="btnNewUser" runat="server" Text="New User" /></div>
  <div><asp:Button ID="btnEditUser" runat="server" Text="Edit User" /></div>
  <div><asp:Button ID="btnChangePassword" runat="server" Text="Change Password" /></div>
  <div><asp:Button ID="btnRemoveUser" runat="server" Text="Remove User" /></div>
  <div><asp:DataGrid ID="dgHTUsers" runat="server">
      <Columns>
        <asp:TemplateColumn HeaderText="Img Btn Select"><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" /></ItemTemplate></asp:TemplateColumn>
        <asp:ButtonColumn CommandName="SEL" Text="SEL" />
      </Columns>
    </asp:DataGrid></div>
  <div><uc:NumericUpDown ID="numPasswordExpiredDays" runat="server" /></div>
  <div><asp:Button ID="btnSavePasswordExpiration" runat="server" Text="Save Password Expiration" /></div>
  <div><asp:Label ID="lblError" runat="server" /></div>
</div>
