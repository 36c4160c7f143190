<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.GenericSettingsUsage" %>
<%@ Register TagPrefix="uc" TagName="SettingsList" Src="~/SettingsList.ascx" %>
<div class="GenericSettingsUsage">
  <div><uc:SettingsList ID="SettingsList1" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
</div>
