<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.DxABRDetail" %>
<%@ Register TagPrefix="uc" TagName="DxABREntryCtl" Src="~/Controls/DxABREntryCtl.ascx" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Dx ABRDetail</title></head>
<body>
  <form id="mainForm" runat="server">
    <h3>Dx ABRDetail</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><asp:Label ID="Label4" runat="server" /></div>
    <div><span>Cal Test Date</span> <uc:HTDateBox ID="calTestDate" runat="server" /></div>
    <div><asp:Label ID="lblFacility" runat="server" Text="Facility" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><span>Facility</span> <uc:LockableDDL ID="lckFacility" runat="server" /></div>
    <div><span>Dx1</span> <uc:DxABREntryCtl ID="dx1" runat="server" /></div>
    <div><span>Dx2</span> <uc:DxABREntryCtl ID="dx2" runat="server" /></div>
  </form>
</body>
</html>
