<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.NewUserControl" %>
<%@ Register TagPrefix="uc" TagName="AddUsePerson" Src="~/Controls/AddUsePerson.ascx" %>
<%@ Register TagPrefix="uc" TagName="HTDateBox" Src="~/Controls/HTDateBox/HTDateBox.ascx" %>
<%@ Register TagPrefix="uc" TagName="LockableDDL" Src="~/Controls/LockableDDL.ascx" %>
<script type="text/javascript">
  function IsPasswordStrong() {
    // Shows how strong the new password is: 8 or more characters with letters and digits is strong.
    var p = document.querySelector('[id$="txtNewPwd"]'), l = document.querySelector('[id$="lblPasswordStrength"]');
    if (!p) return true;
    var v = p.value, strong = v.length >= 8 && /[A-Za-z]/.test(v) && /[0-9]/.test(v);
    if (l) l.innerHTML = v.length == 0 ? '' : (strong ? 'Strong' : 'Weak');
    return strong;
  }
</script>
<div class="NewUserControl">
  <div><asp:Label ID="lblError" runat="server" /></div>
  <div><span>Box Username</span> <asp:TextBox ID="txtBoxUsername" runat="server" /></div>
  <div><asp:Label ID="lblPassword" runat="server" Text="Password" /></div>
  <div><span>New Pwd</span> <asp:TextBox ID="txtNewPwd" runat="server" TextMode="Password" /></div>
  <div><asp:Label ID="lblConfirmPassword" runat="server" Text="Confirm Password" /></div>
  <div><span>Confirm Pwd</span> <asp:TextBox ID="txtConfirmPwd" runat="server" TextMode="Password" /></div>
  <div><asp:Label ID="lblPasswordStrength" runat="server" Text="Password Strength" /></div>
  <div><asp:Panel ID="pnlPasswordStrength" runat="server"></asp:Panel></div>
  <div><asp:CheckBox ID="cbxActive" runat="server" Text="Active" /></div>
  <div><span>Group</span> <uc:LockableDDL ID="lckGroup" runat="server" /></div>
  <div><span>Facilities</span> <asp:CheckBoxList ID="lstFacilities" runat="server" /></div>
  <div><asp:Button ID="btnSave" runat="server" Text="Save" /></div>
  <div><asp:Button ID="btnClose" runat="server" Text="Close" /></div>
  <div><asp:Button ID="btnLoadPerson" runat="server" Text="Load Person" style="display:none" /></div>
  <div><input type="hidden" id="hidLoadPersonTrigger" runat="server" /></div>
  <div><asp:HiddenField ID="hidPersonID" runat="server" /></div>
  <div><asp:Label ID="Label3" runat="server" /></div>
  <div><asp:Label ID="Label4" runat="server" /></div>
  <div><asp:Label ID="Label5" runat="server" /></div>
  <div><asp:Label ID="Label6" runat="server" /></div>
  <div><uc:AddUsePerson ID="AddUsePerson1" runat="server" /></div>
  <div><span>Pwd Expire Date</span> <uc:HTDateBox ID="pwdExpireDate" runat="server" /></div>
</div>
