<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.LockableDDL" %>
<span class="LockableDDL"><asp:DropDownList ID="ddlList" runat="server" AutoPostBack="True" /> <asp:ImageButton ID="imgLocked" runat="server" AlternateText="[locked]" /></span>
