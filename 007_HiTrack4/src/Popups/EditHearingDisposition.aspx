<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.EditHearingDisposition" %>
<%@ Register TagPrefix="uc" TagName="EditHearingDisposition" Src="~/Controls/EditHearingDisposition.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Edit Hearing Disposition</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Edit Hearing Disposition</h3>
    <div><asp:Label ID="lblBaby" runat="server" /></div>
    <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><asp:Label ID="lblHeader" runat="server" /></div>
    <div><span>Edit Hearing Disposition Left Ear</span> <uc:EditHearingDisposition ID="EditHearingDispositionLeftEar" runat="server" /></div>
    <div><span>Edit Hearing Disposition Right Ear</span> <uc:EditHearingDisposition ID="EditHearingDispositionRightEar" runat="server" /></div>
    <div><span>Edit Hearing Disposition Sound Field</span> <uc:EditHearingDisposition ID="EditHearingDispositionSoundField" runat="server" /></div>
  </form>
</body>
</html>
