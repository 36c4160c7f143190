<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.LetterUsage" %>
<%@ Register TagPrefix="uc" TagName="FacilityLetterUsage" Src="~/Controls/FacilityLetterUsage.ascx" %>
<%@ Register TagPrefix="uc" TagName="SettingsList" Src="~/SettingsList.ascx" %>
<div class="LetterUsage">
  <div><uc:FacilityLetterUsage ID="FacilityLetterUsage1" runat="server" /></div>
  <div><uc:SettingsList ID="SettingsList1" runat="server" /></div>
  <div><asp:Button ID="btnSaveLetterSetup" runat="server" Text="Save Letter Setup" /></div>
</div>
