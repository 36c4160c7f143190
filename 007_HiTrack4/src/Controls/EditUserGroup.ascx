<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.EditUserGroup" %>
<%@ Register TagPrefix="uc" TagName="GroupBuilder" Src="~/Controls/GroupBuilder.ascx" %>
<div class="EditUserGroup">
  <div><asp:Label ID="lblGroupName" runat="server" Text="Group Name" /> <asp:TextBox ID="txtBoxGroupName" runat="server" Columns="40" /></div>
  <div><asp:Label ID="lblWarning" runat="server" ForeColor="Red" /></div>
  <iewc:TabStrip ID="tbUserGroup" runat="server" TargetID="MultiPage1">
    <iewc:Tab Text="Users" />
    <iewc:Tab Text="Access Rights" />
  </iewc:TabStrip>
  <iewc:MultiPage ID="MultiPage1" runat="server">
    <iewc:PageView ID="Page1" runat="server"><uc:GroupBuilder ID="gbUserGroup" runat="server" /></iewc:PageView>
    <iewc:PageView ID="Page2" runat="server"><uc:GroupBuilder ID="gbAccessRights" runat="server" /></iewc:PageView>
  </iewc:MultiPage>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /> <asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
</div>
