<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.DxABREntryCtl" %>
<%@ Register TagPrefix="uc" TagName="FrequencyEntryCtl" Src="~/Controls/FrequencyEntryCtl.ascx" %>
<div class="DxABREntryCtl">
  <span>Ear</span> <asp:DropDownList ID="ddlEar" runat="server" AutoPostBack="True" />
  <asp:Panel ID="pnlData" runat="server">
    <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" AutoPostBack="True" /></div>
    <div><span>Audiologist</span> <asp:DropDownList ID="lckAudiologist" runat="server" AutoPostBack="True" /></div>
    <div><span>Stimulus</span> <asp:DropDownList ID="ddlStimulus" runat="server" /></div>
    <div><span>Conduction</span> <asp:DropDownList ID="ddlConduction" runat="server" /></div>
    <div><span>250 Hz</span> <uc:FrequencyEntryCtl ID="freq250" runat="server" /></div>
    <div><span>500 Hz</span> <uc:FrequencyEntryCtl ID="freq500" runat="server" /></div>
    <div><span>1 kHz</span> <uc:FrequencyEntryCtl ID="freq1000" runat="server" /></div>
    <div><span>2 kHz</span> <uc:FrequencyEntryCtl ID="freq2000" runat="server" /></div>
    <div><span>4 kHz</span> <uc:FrequencyEntryCtl ID="freq4000" runat="server" /></div>
    <div><span>Click</span> <uc:FrequencyEntryCtl ID="freqClick" runat="server" /></div>
  </asp:Panel>
</div>
