<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.HTDateBox" %>
<span class="HTDateBox"><asp:Panel ID="overDiv" runat="server"></asp:Panel><asp:TextBox ID="field" runat="server" Columns="10" ToolTip="mm/dd/yyyy" /></span>
