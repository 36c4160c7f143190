<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.LockableDDL" %>
<div class="LockableDDL">
  <div><span>List</span> <asp:DropDownList ID="ddlList" runat="server" AutoPostBack="True" /></div>
  <div><asp:ImageButton ID="imgLocked" runat="server" AlternateText="Locked" /></div>
</div>
