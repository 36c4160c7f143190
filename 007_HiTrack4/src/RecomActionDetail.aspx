<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.RecomActionDetail" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Recom Action Detail</title><script type="text/javascript">
  function setResp(t) {
    // P: the responsible party is a person (names); O: an organization (list).
    var org = (t == 'O');
    ['txtRespLastName', 'txtRespFirstName'].forEach(function (id) { var e = document.querySelector('[id$="' + id + '"]'); if (e) e.disabled = org; });
    var d = document.querySelector('[id$="ddlRespOrg_ddlList"]'); if (d) d.disabled = !org;
  }
  function findPerson(hid) {
    // ProviderPopup writes the chosen person's id into the field named hid.
    window.open('ProviderPopup.aspx?hid=' + hid, 'ProviderPopup', 'width=520,height=480,scrollbars=yes');
    return false;
  }
</script>
</head>
<body>
  <form id="mainForm" runat="server">
    <h3>Recom Action Detail</h3>
    <div><asp:Label ID="lblBaby" runat="server" /></div>
    <div><span>Action Type</span> <uc:LockableDDL ID="lckActionType" runat="server" /></div>
    <div><span>Target Date</span> <uc:HTDateBox ID="TargetDate" runat="server" /></div>
    <div><span>Confirm Date</span> <uc:HTDateBox ID="ConfirmDate" runat="server" /></div>
    <div><span>Status</span> <asp:DropDownList ID="ddlStatus" runat="server" /></div>
    <div><span>Notes</span> <asp:TextBox ID="txtNotes" runat="server" /></div>
    <div><asp:RadioButton ID="optPerson" runat="server" Text="Person" GroupName="respType" /></div>
    <div><span>Resp Last Name</span> <asp:TextBox ID="txtRespLastName" runat="server" /></div>
    <div><span>Resp First Name</span> <asp:TextBox ID="txtRespFirstName" runat="server" /> <a href="#" onclick="return findPerson('hidRespPersonID')">Find</a></div>
    <div><asp:RadioButton ID="optOrganization" runat="server" Text="Organization" GroupName="respType" /></div>
    <div><span>Resp Org</span> <uc:LockableDDL ID="ddlRespOrg" runat="server" /></div>
    <div><span>Med Last Name</span> <asp:TextBox ID="txtMedLastName" runat="server" /></div>
    <div><span>Med First Name</span> <asp:TextBox ID="txtMedFirstName" runat="server" /> <a href="#" onclick="return findPerson('hidMedPersonID')">Find</a></div>
    <div><span>Recom Date</span> <uc:HTDateBox ID="RecomDate" runat="server" /></div>
    <div><asp:Button ID="btnApplySave" runat="server" Text="Apply Save" /></div>
    <div><asp:Button ID="btnCancelClose" runat="server" Text="Cancel Close" /></div>
    <div><input type="hidden" id="hidDirectAddError" runat="server" /></div>
    <div><input type="hidden" id="hidRespPersonID" runat="server" /></div>
    <div><input type="hidden" id="hidMedPersonID" runat="server" /></div>
  </form>
</body>
</html>
