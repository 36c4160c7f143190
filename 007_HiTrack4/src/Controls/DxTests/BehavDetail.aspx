<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.BehavDetail" %>
<%@ Register TagPrefix="uc" TagName="BehavEntryCtl" Src="~/Controls/BehavEntryCtl.ascx" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Behav Detail</title></head>
<body>
  <form id="mainForm" runat="server">
    <h3>Behav Detail</h3>
    <div><asp:Label ID="lblTitle" runat="server" /></div>
    <div><asp:Label ID="Label4" runat="server" /></div>
    <div><span>Cal Test Date</span> <uc:HTDateBox ID="calTestDate" runat="server" /></div>
    <div><asp:Label ID="lblFacility" runat="server" Text="Facility" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><span>Be1</span> <uc:BehavEntryCtl ID="be1" runat="server" /></div>
    <div><span>Be2</span> <uc:BehavEntryCtl ID="be2" runat="server" /></div>
    <div><span>Facility</span> <uc:LockableDDL ID="lckFacility" runat="server" /></div>
  </form>
</body>
</html>
