<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.EditAmplification" %>
<%@ Register TagPrefix="uc" TagName="AddAmplification" Src="~/Controls/AddAmplification.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Amplification</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Amplification</h3>
    <div><uc:AddAmplification ID="AddAmplification1" runat="server" /></div>
  </form>
</body>
</html>
