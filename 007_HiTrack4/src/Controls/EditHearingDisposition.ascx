<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.EditHearingDisposition" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<div class="EditHearingDisposition">
  <div><asp:Label ID="lblEar" runat="server" Text="Ear" /></div>
  <div><span>HDDegree</span> <asp:DropDownList ID="ddHDDegree" runat="server" AutoPostBack="True" /></div>
  <div><span>Type Of Loss</span> <uc:LockableDDL ID="lckTypeOfLoss" runat="server" /></div>
  <div><span>Configuration Of Loss</span> <uc:LockableDDL ID="lckConfigurationOfLoss" runat="server" /></div>
  <div><span>Audiologist</span> <uc:LockableDDL ID="lckAudiologist" runat="server" /></div>
  <div><asp:CheckBox ID="cbConfirmed" runat="server" Text="Confirmed" AutoPostBack="True" /></div>
  <div><asp:Label ID="Label5" runat="server" /></div>
  <div><span>Date Confirmed</span> <uc:HTDateBox ID="DateConfirmed" runat="server" /></div>
  <div><span>Date Evaluated</span> <uc:HTDateBox ID="DateEvaluated" runat="server" /></div>
</div>
