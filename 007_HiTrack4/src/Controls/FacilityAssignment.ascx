<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.FacilityAssignment" %>
<div class="FacilityAssignment">
  <div><span>Facilities</span> <asp:CheckBoxList ID="lstFacilities" runat="server" /></div>
</div>
