<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.OAEDetail" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<%@ Register TagPrefix="uc" TagName="OAEEntry" Src="~/Controls/OAEEntry.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>OAEDetail</title></head>
<body>
  <form id="mainForm" runat="server">
    <h3>OAEDetail</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><asp:Label ID="Label4" runat="server" /></div>
    <div><span>Cal Test Date</span> <uc:HTDateBox ID="calTestDate" runat="server" /></div>
    <div><asp:Label ID="lblFacility" runat="server" Text="Facility" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><span>Oae1</span> <uc:OAEEntry ID="oae1" runat="server" /></div>
    <div><span>Oae2</span> <uc:OAEEntry ID="oae2" runat="server" /></div>
    <div><span>Facility</span> <uc:LockableDDL ID="lckFacility" runat="server" /></div>
  </form>
</body>
</html>
