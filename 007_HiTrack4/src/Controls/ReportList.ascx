<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportList" %>
<div class="ReportList">
  <div><asp:HiddenField ID="hidSelectedReportID" runat="server" /></div>
  <div><asp:Menu ID="tabReportCategories" runat="server" Orientation="Horizontal" /></div>
  <div><asp:MultiView ID="mvReportGrids" runat="server"></asp:MultiView></div>
  <div><span>Description</span> <asp:TextBox ID="txtDescription" runat="server" /></div>
  <div><asp:Button ID="btnNewUDR" runat="server" Text="New UDR" /></div>
  <div><asp:Button ID="btnCopyUDR" runat="server" Text="Copy UDR" /></div>
  <div><asp:Button ID="btnDeleteUDR" runat="server" Text="Delete UDR" /></div>
  <div><asp:Button ID="btnSelect" runat="server" Text="Select" /></div>
</div>
