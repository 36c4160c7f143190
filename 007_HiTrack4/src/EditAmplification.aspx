<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.EditAmplification" %>
<%@ Register TagPrefix="uc" TagName="EditAmplificationRecord" Src="~/Controls/EditAmplificationRecord.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Edit Amplification</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Edit Amplification</h3>
    <div><uc:EditAmplificationRecord ID="EditAmplificationRecord1" runat="server" /></div>
  </form>
</body>
</html>
