<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportElement" %>
<div class="ReportElement">
  <asp:DropDownList ID="ddlElements" runat="server" AutoPostBack="True" />
  <asp:DropDownList ID="ddlOperators" runat="server" AutoPostBack="True" />
  <asp:Panel ID="pnlChoice" runat="server" Visible="False"><asp:DropDownList ID="ddlChoices" runat="server" AutoPostBack="True" /></asp:Panel>
  <asp:Panel ID="pnlValues" runat="server" Visible="False">
    <asp:Label ID="lblStart" runat="server" /> <asp:TextBox ID="txtValue1" runat="server" AutoPostBack="True" Columns="12" />
    <asp:Label ID="lblEnd" runat="server" /> <asp:TextBox ID="txtValue2" runat="server" AutoPostBack="True" Columns="12" />
  </asp:Panel>
</div>
