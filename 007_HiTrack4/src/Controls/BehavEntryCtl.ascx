<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.BehavEntryCtl" %>
<%@ Register TagPrefix="uc" TagName="FrequencyEntryCtl" Src="~/Controls/FrequencyEntryCtl.ascx" %>
<div class="BehavEntryCtl">
  <span>Ear</span> <asp:DropDownList ID="ddlEar" runat="server" AutoPostBack="True" />
  <asp:Panel ID="pnlData" runat="server">
    <div><span>Stage</span> <asp:DropDownList ID="ddlStage" runat="server" AutoPostBack="True" /></div>
    <div><span>Audiologist</span> <asp:DropDownList ID="lckAudiologist" runat="server" AutoPostBack="True" /></div>
    <div><span>Type</span> <asp:DropDownList ID="ddlType" runat="server" /></div>
    <div><span>Conduction</span> <asp:DropDownList ID="ddlConduction" runat="server" /></div>
    <div><span>0.5 kHz</span> <uc:FrequencyEntryCtl ID="freq500" runat="server" /></div>
    <div><span>1 kHz</span> <uc:FrequencyEntryCtl ID="freq1000" runat="server" /></div>
    <div><span>2 kHz</span> <uc:FrequencyEntryCtl ID="freq2000" runat="server" /></div>
    <div><span>3 kHz</span> <uc:FrequencyEntryCtl ID="freq3000" runat="server" /></div>
    <div><span>4 kHz</span> <uc:FrequencyEntryCtl ID="freq4000" runat="server" /></div>
    <div><span>6 kHz</span> <uc:FrequencyEntryCtl ID="freq6000" runat="server" /></div>
    <div><span>8 kHz</span> <uc:FrequencyEntryCtl ID="freq8000" runat="server" /></div>
    <div><span>SRT</span> <uc:FrequencyEntryCtl ID="freqSRT" runat="server" /></div>
    <div><span>SD</span> <uc:FrequencyEntryCtl ID="freqSD" runat="server" /></div>
  </asp:Panel>
</div>
