<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.PopupChangePassword" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Popup Change Password</title><script type="text/javascript">
  function IsPasswordStrong() {
    // Shows how strong the new password is: 8 or more characters with letters and digits is strong.
    var p = document.querySelector('[id$="txtNewPwd"]'), l = document.querySelector('[id$="lblPasswordStrength"]');
    if (!p) return true;
    var v = p.value, strong = v.length >= 8 && /[A-Za-z]/.test(v) && /[0-9]/.test(v);
    if (l) l.innerHTML = v.length == 0 ? '' : (strong ? 'Strong' : 'Weak');
    return strong;
  }
</script>
</head>
<body>
  <form id="form1" runat="server">
    <h3>Popup Change Password</h3>
    <div><asp:Label ID="lblUsernameValue" runat="server" /></div>
    <div><span>New Pwd</span> <asp:TextBox ID="txtNewPwd" runat="server" TextMode="Password" /></div>
    <div><span>Confirm Pwd</span> <asp:TextBox ID="txtConfirmPwd" runat="server" TextMode="Password" /></div>
    <div><asp:Button ID="btnChange" runat="server" Text="Change" /></div>
    <div><asp:Button ID="btnCancel" runat="server" Text="Cancel" /></div>
    <div><asp:HiddenField ID="hidWindowsUsername" runat="server" /></div>
  </form>
</body>
</html>
