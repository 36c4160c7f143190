<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.MultiSelect" %>
<script type="text/javascript">
  // The application's root URL (up to /HiTrack_4_Web_PL), for the popup the button opens.
  function rootApplicationPath(loc) {
    var p = loc.pathname, i = p.toLowerCase().indexOf('/hitrack_4_web_pl');
    return loc.protocol + '//' + loc.host + (i >= 0 ? p.substring(0, i + 17) : '');
  }
</script>
<span class="MultiSelect">
  <asp:TextBox ID="txtSelection" runat="server" ReadOnly="True" Columns="40" />
  <asp:Button ID="btnLaunchPopup" runat="server" Text="..." UseSubmitBehavior="False" />
  <input type="hidden" id="hiddenRefresh" runat="server" />
  <asp:Button ID="btnHidRefresh" runat="server" Text="Refresh" style="display:none" />
</span>
