<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditMedicalPerson" %>
<%@ Register TagPrefix="uc" TagName="FacilityAssignment" Src="~/Controls/FacilityAssignment.ascx" %>
<%@ Register TagPrefix="uc" TagName="PartyInformation" Src="~/Controls/PartyInformation.ascx" %>
<%@ Register TagPrefix="uc" TagName="PersonInformation" Src="~/Controls/PersonInformation.ascx" %>
<div class="AddEditMedicalPerson">
  <div><asp:Label ID="lblTitle" runat="server" /></div>
  <div><asp:Label ID="lblMChangeDate" runat="server" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><input type="hidden" id="hidSave" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><span>Med person</span> <uc:PersonInformation ID="med_person" runat="server" /></div>
  <div><span>Med party</span> <uc:PartyInformation ID="med_party" runat="server" /></div>
  <div><uc:FacilityAssignment ID="FacilityAssignment1" runat="server" /></div>
</div>
