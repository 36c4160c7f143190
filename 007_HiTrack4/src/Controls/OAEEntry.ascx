<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.OAEEntry" %>
<div class="OAEEntry">
  <span>Ear</span> <asp:DropDownList ID="ddlEar" runat="server" AutoPostBack="True" />
  <asp:Panel ID="pnlData" runat="server">
    <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" AutoPostBack="True" /></div>
    <div><span>Audiologist</span> <asp:DropDownList ID="lckAudiologist" runat="server" AutoPostBack="True" /></div>
    <div><span>Type</span> <asp:DropDownList ID="ddlType" runat="server" /></div>
    <div><span>Result</span> <asp:DropDownList ID="ddlResult" runat="server" /></div>
  </asp:Panel>
</div>
