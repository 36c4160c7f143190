<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.ReportList" %>
<script type="text/javascript">
  // A report row was clicked: remember it for Select/Copy/Delete and show its description.
  function rowSelected(rowIndex, gridId, reportId, description) {
    var hid = document.querySelector('[id$="hidSelectedReportID"]');
    if (hid) hid.value = reportId;
    var txt = document.querySelector('[id$="txtDescription"]');
    if (txt) txt.value = description;
    var grid = document.querySelector('[id$="' + gridId + '"]');
    if (grid) {
      var rows = grid.getElementsByTagName('tr');
      for (var i = 1; i < rows.length; i++) rows[i].style.backgroundColor = (i - 1 == rowIndex) ? '#c8d8f0' : '';
    }
  }
</script>
<div class="ReportList">
  <asp:HiddenField ID="hidSelectedReportID" runat="server" />
  <div><asp:Menu ID="tabReportCategories" runat="server" Orientation="Horizontal" StaticMenuItemStyle-HorizontalPadding="8px" /></div>
  <div><asp:MultiView ID="mvReportGrids" runat="server"></asp:MultiView></div>
  <div><span>Description</span> <asp:TextBox ID="txtDescription" runat="server" Columns="60" ReadOnly="True" /></div>
  <div>
    <asp:Button ID="btnSelect" runat="server" Text="Open Report" />
    <asp:Button ID="btnNewUDR" runat="server" Text="New User Defined Report" />
    <asp:Button ID="btnCopyUDR" runat="server" Text="Copy User Defined Report" />
    <asp:Button ID="btnDeleteUDR" runat="server" Text="Delete User Defined Report" />
  </div>
</div>
