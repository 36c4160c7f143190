<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FacilityGroup" %>
<%@ Register TagPrefix="uc" TagName="AddUsePerson" Src="~/Controls/AddUsePerson.ascx" %>
<%@ Register TagPrefix="uc" TagName="GroupBuilder" Src="~/Controls/GroupBuilder.ascx" %>
<div class="FacilityGroup">
  <div><input type="text" id="txtBoxGroupName" runat="server" /></div>
  <div><asp:Button ID="btnSaveDescChange" runat="server" Text="Save Desc Change" /></div>
  <div><asp:Button ID="btnCancelEditName" runat="server" Text="Cancel Edit Name" /></div>
  <div><span>Drop Down List1</span> <asp:DropDownList ID="DropDownList1" runat="server" AutoPostBack="True" /></div>
  <div><input type="button" id="btnEditGroups" runat="server" value="Edit Groups" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:Label ID="lblExpDate" runat="server" Text="Exp Date" /></div>
  <div><asp:CheckBox ID="chkObsoleted" runat="server" Text="Obsoleted" /></div>
  <div><asp:CheckBox ID="cbAssignFacilityRights" runat="server" Text="Assign Facility Rights" /></div>
  <div><b>User Grid</b><br /><asp:DataGrid ID="dgUserGrid" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn HeaderText="Assigned"><ItemTemplate><asp:CheckBox ID="chkBoxUsers" runat="server" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><input type="button" id="btnCancel" runat="server" value="Cancel" /></div>
  <div id="divFGContactInfo">
  <div><span>Add facility contact</span> <uc:AddUsePerson ID="add_facility_contact" runat="server" /></div>
  <div><asp:Button ID="btnRemoveContact" runat="server" Text="Remove Contact" /></div>
  <div><asp:Button ID="btnOk" runat="server" Text="Ok" /></div>
  <div><asp:Button ID="btnCancelContact" runat="server" Text="Cancel Contact" /></div>
  </div>
  <div><asp:Table ID="Table1" runat="server" /></div>
  <div><asp:Label ID="lblGroupName" runat="server" Text="Group Name" /></div>
  <div><asp:Label ID="Label3" runat="server" /></div>
  <div><asp:Label ID="Label4" runat="server" /></div>
  <div><span>Gb Facility Group</span> <uc:GroupBuilder ID="gbFacilityGroup" runat="server" /></div>
</div>
