<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.EditHearingDisposition" %>
<%@ Register TagPrefix="uc" TagName="EditHearingDisposition" Src="~/Controls/EditHearingDisposition.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Edit Hearing Disposition</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Edit Hearing Disposition</h3>
    <div><asp:Label ID="lblBaby" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><asp:Label ID="lblHeader" runat="server" /></div>
    <div><uc:EditHearingDisposition ID="EditHearingDispositionLeftEar" runat="server" /></div>
    <div><uc:EditHearingDisposition ID="EditHearingDispositionRightEar" runat="server" /></div>
    <div><uc:EditHearingDisposition ID="EditHearingDispositionSoundField" runat="server" /></div>
  </form>
</body>
</html>
