<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FixBabyState" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Fix Baby State</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Fix Baby State</h3>
    <div><asp:Label ID="lblHeader" runat="server" Text="Header" /></div>
    <div><b>Xns</b><br /><asp:DataGrid ID="dgdXns" runat="server" DataKeyField="TransitionCode">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:ButtonColumn CommandName="Select" Text="Select" />
      </Columns></asp:DataGrid></div>
    <div><span>Reason For Manual</span> <asp:TextBox ID="txtReasonForManual" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
  </form>
</body>
</html>
