<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.CreateOrEditAudiogram" %>
<%@ Register TagPrefix="uc" TagName="CreateOrEditAudiogram" Src="~/Controls/CreateOrEditAudiogram.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Create Or Edit Audiogram</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Create Or Edit Audiogram</h3>
    <div><uc:CreateOrEditAudiogram ID="CreateOrEditAudiogram1" runat="server" /></div>
  </form>
</body>
</html>
