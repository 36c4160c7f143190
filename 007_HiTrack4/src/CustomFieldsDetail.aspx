<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.CustomFieldDetail" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Custom Field Detail</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Custom Field Detail</h3>
    <div><asp:Label ID="lblEditInfo" runat="server" /></div>
    <div><asp:Label ID="lblError" runat="server" /></div>
    <div><span>Field Name</span> <asp:TextBox ID="txtFieldName" runat="server" /></div>
    <div><span>Values</span> <asp:TextBox ID="txtValues" runat="server" /></div>
    <div><asp:CheckBox ID="chkShow" runat="server" Text="Show" /></div>
    <div><span>Alt Code</span> <asp:TextBox ID="txtAltCode" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  </form>
</body>
</html>
