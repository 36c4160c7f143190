<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditEquipmentPage" %>
<%@ Register TagPrefix="uc" TagName="AddEditFacility" Src="~/AddEditFacility.ascx" %>
<%@ Register TagPrefix="uc" TagName="Equipment" Src="~/Equipment.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit Equipment Page</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Equipment Page</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><span>Equip</span> <uc:Equipment ID="equip" runat="server" /></div>
    <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
    <div><span>Add edit facility</span> <uc:AddEditFacility ID="add_edit_facility" runat="server" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  </form>
</body>
</html>
