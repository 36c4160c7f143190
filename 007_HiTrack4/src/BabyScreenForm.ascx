<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BabyScreenForm" %>
<%@ Register TagPrefix="uc" TagName="BabyScreeningHistoryList" Src="~/BabyScreeningHistoryList.ascx" %>
<%@ Register TagPrefix="uc" TagName="BabyScreeningResultsEntry" Src="~/BabyScreeningResultsEntry.ascx" %>
<div class="BabyScreenForm">
  <div><asp:Label ID="lblTitle" runat="server" /></div>
  <div><asp:Label ID="lblErrors" runat="server" /></div>
  <div><asp:Button ID="btnAdd" runat="server" Text="Add" /></div>
  <div><asp:Button ID="btnSaveAll" runat="server" Text="Save All" /></div>
  <div><asp:Button ID="btnDeleteTest" runat="server" Text="Delete Test" Visible="False" /></div>
  <div><asp:Button ID="btnCancelEdit" runat="server" Text="Cancel Edit" Visible="False" /></div>
  <div><asp:Label ID="lblErrorsDesc" runat="server" /></div>
  <div><span>Errors</span> <asp:TextBox ID="txtErrors" runat="server" /></div>
  <div><uc:BabyScreeningResultsEntry ID="BabyScreeningResultsEntry1" runat="server" /></div>
  <div><uc:BabyScreeningHistoryList ID="BabyScreeningHistoryList1" runat="server" /></div>
</div>
