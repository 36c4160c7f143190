<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditFacilityPage" %>
<%@ Register TagPrefix="uc" TagName="AddEditFacility" Src="~/AddEditFacility.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit Facility Page</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Facility Page</h3>
    <div><asp:Label ID="TitleLbl" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><span>Add edit facility</span> <uc:AddEditFacility ID="add_edit_facility" runat="server" /></div>
  </form>
</body>
</html>
