<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.UserDefinedReportSorting" %>
<div class="UserDefinedReportSorting">
  <div><span>Sort1</span> <asp:DropDownList ID="ddlSort1" runat="server" /></div>
  <div><asp:CheckBox ID="cbxAscending1" runat="server" Text="Ascending1" /></div>
  <div><span>Sort2</span> <asp:DropDownList ID="ddlSort2" runat="server" /></div>
  <div><asp:CheckBox ID="cbxAscending2" runat="server" Text="Ascending2" /></div>
  <div><span>Sort3</span> <asp:DropDownList ID="ddlSort3" runat="server" /></div>
  <div><asp:CheckBox ID="cbxAscending3" runat="server" Text="Ascending3" /></div>
</div>
