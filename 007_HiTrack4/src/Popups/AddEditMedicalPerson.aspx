<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.AddEditMedicalPerson1" %>
<%@ Register TagPrefix="uc" TagName="AddEditMedicalPerson" Src="~/LegacyID.ascx" %>
<!DOCTYPE html>
<html>
<head><title>Add Edit Medical Person1</title></head>
<body>
  <form id="Form1" runat="server">
    <h3>Add Edit Medical Person1</h3>
    <div><uc:AddEditMedicalPerson ID="add_edit_med_person" runat="server" /></div>
  </form>
</body>
</html>
