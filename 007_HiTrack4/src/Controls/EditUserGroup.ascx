<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.EditUserGroup" %>
<%@ Register TagPrefix="uc" TagName="GroupBuilder" Src="~/Controls/GroupBuilder.ascx" %>
<div class="EditUserGroup">
  <div><asp:Label ID="lblGroupName" runat="server" /></div>
  <div><span>Box Group Name</span> <asp:TextBox ID="txtBoxGroupName" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><asp:Label ID="lblWarning" runat="server" /></div>
  <div><uc:GroupBuilder ID="gbUserGroup" runat="server" /></div>
  <div><uc:GroupBuilder ID="gbAccessRights" runat="server" /></div>
</div>
