<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.AddEditContact" %>
<%@ Register TagPrefix="uc" TagName="AddUsePerson" Src="~/Controls/AddUsePerson.ascx" %>
<%@ Register TagPrefix="uc" TagName="RoleGroup" Src="~/Controls/RoleGroup.ascx" %>
<div class="AddEditContact">
  <div><asp:Panel ID="pnlGrds" runat="server"></asp:Panel></div>
  <div><asp:Label ID="lblRoles" runat="server" Text="Roles" /></div>
  <div><uc:RoleGroup ID="RoleGroup1" runat="server" /></div>
  <div><span>Role Group2</span> <uc:RoleGroup ID="RoleGroup2" runat="server" /></div>
  <div><asp:Panel ID="Panel1" runat="server"></asp:Panel></div>
  <div><span>Role Group3</span> <uc:RoleGroup ID="RoleGroup3" runat="server" /></div>
  <div><uc:AddUsePerson ID="AddUsePerson1" runat="server" /></div>
</div>
