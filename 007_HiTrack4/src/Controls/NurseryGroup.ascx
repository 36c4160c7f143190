<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.NurseryGroup" %>
<%@ Register TagPrefix="uc" TagName="GroupBuilder" Src="~/Controls/GroupBuilder.ascx" %>
<div class="NurseryGroup">
  <div><asp:Panel ID="pnlGroupName" runat="server"></asp:Panel></div>
  <div><input type="text" id="txtBoxGroupName" runat="server" /></div>
  <div><asp:Button ID="btnCancelEditName" runat="server" Text="Cancel Edit Name" /></div>
  <div><asp:Button ID="btnSaveDescChange" runat="server" Text="Save Desc Change" /></div>
  <div><asp:Panel ID="pnlSelectGroup" runat="server"></asp:Panel></div>
  <div><span>Drop Down List1</span> <asp:DropDownList ID="DropDownList1" runat="server" AutoPostBack="True" /></div>
  <div><asp:Button ID="btnEditName" runat="server" Text="Edit Name" /></div>
  <div><input type="button" id="btnEditGroups" runat="server" value="Edit Groups" /></div>
  <div><input type="button" id="btnAdd" runat="server" value="Add" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:Label ID="lblExpDate" runat="server" Text="Exp Date" /></div>
  <div><asp:CheckBox ID="chkObsoleted" runat="server" Text="Obsoleted" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><span>Gb Nursery Group</span> <uc:GroupBuilder ID="gbNurseryGroup" runat="server" /></div>
</div>
