<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditEIServices" %>
<%@ Register TagPrefix="uc" TagName="AddEditFacility" Src="~/AddEditFacility.ascx" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit EIServices</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit EIServices</h3>
    <div><asp:Label ID="TitleLbl" runat="server" /></div>
    <div><span>Status</span> <asp:DropDownList ID="ddlStatus" runat="server" /></div>
    <div><span>Service</span> <asp:DropDownList ID="ddlService" runat="server" /></div>
    <div><span>Activities</span> <asp:TextBox ID="txtActivities" runat="server" /></div>
    <div><asp:CheckBox ID="cbxPrivateEnrollment" runat="server" Text="Private Enrollment" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><span>Add edit facility</span> <uc:AddEditFacility ID="add_edit_facility" runat="server" /></div>
    <div><span>Enrolled With</span> <uc:LockableDDL ID="lckEnrolledWith" runat="server" /></div>
    <div><span>Cal Date Enrolled</span> <uc:HTDateBox ID="calDateEnrolled" runat="server" /></div>
  </form>
</body>
</html>
