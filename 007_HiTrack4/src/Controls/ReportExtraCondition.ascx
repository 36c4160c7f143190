<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportExtraCondition" %>
<%@ Register TagPrefix="uc" TagName="ReportElement" Src="~/Controls/ReportElement.ascx" %>
<div class="ReportExtraCondition">
  <div><span>SQL</span> <asp:TextBox ID="tbSQL" runat="server" /></div>
  <div><asp:Button ID="btnOK" runat="server" Text="OK" /></div>
  <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  <div><asp:Button ID="btnNext" runat="server" Text="Next" /></div>
  <div><asp:Button ID="btnPrevious" runat="server" Text="Previous" /></div>
  <div><uc:ReportElement ID="ReportElement1" runat="server" /></div>
  <div><span>Report Element2</span> <uc:ReportElement ID="ReportElement2" runat="server" /></div>
  <div><span>Report Element3</span> <uc:ReportElement ID="ReportElement3" runat="server" /></div>
  <div><span>Report Element4</span> <uc:ReportElement ID="ReportElement4" runat="server" /></div>
  <div><span>Name</span> <asp:TextBox ID="tbName" runat="server" /></div>
  <div><asp:Label ID="lblPageNumber" runat="server" /></div>
  <div><asp:Label ID="lblName" runat="server" Text="Name" /></div>
  <div><span>Report Element5</span> <uc:ReportElement ID="ReportElement5" runat="server" /></div>
</div>
