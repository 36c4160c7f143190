<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.HearingDisposition" %>
<%@ Register TagPrefix="uc" TagName="HearingDispositionHistory" Src="~/Controls/HearingDispositionHistory.ascx" %>
<div class="HearingDisposition">
  <div><asp:Button ID="btnNew" runat="server" Text="New" /></div>
  <div><asp:Button ID="btnEdit" runat="server" Text="Edit" /></div>
  <div><asp:Button ID="btnRemove" runat="server" Text="Remove" /></div>
  <div><uc:HearingDispositionHistory ID="HearingDispositionHistory1" runat="server" /></div>
</div>
