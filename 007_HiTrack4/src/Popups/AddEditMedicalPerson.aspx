<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditMedicalPerson1" %>
<%@ Register TagPrefix="uc" TagName="AddEditMedicalPerson" Src="~/LegacyID.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add Edit Medical Person1</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Medical Person1</h3>
    <div><span>Add edit med person</span> <uc:AddEditMedicalPerson ID="add_edit_med_person" runat="server" /></div>
  </form>
</body>
</html>
