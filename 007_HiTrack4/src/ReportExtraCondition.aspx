<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.ReportExtraCondition" %>
<%@ Register TagPrefix="uc" TagName="ReportExtraCondition" Src="~/Controls/ReportExtraCondition.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Report Extra Condition</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Report Extra Condition</h3>
    <div><asp:Label ID="TitleLbl" runat="server" Text="Title Lbl" /></div>
    <div><uc:ReportExtraCondition ID="ReportExtraCondition1" runat="server" /></div>
  </form>
</body>
</html>
