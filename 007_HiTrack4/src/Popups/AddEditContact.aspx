<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditContact" %>
<%@ Register TagPrefix="uc" TagName="AddEditContact" Src="~/Controls/AddEditContact.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit Contact</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Contact</h3>
    <div><asp:Label ID="lblHeader" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><uc:AddEditContact ID="AddEditContact1" runat="server" /></div>
  </form>
</body>
</html>
