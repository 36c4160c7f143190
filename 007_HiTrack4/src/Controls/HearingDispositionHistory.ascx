<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.HearingDispositionHistory" %>
<script type="text/javascript">
  function enablesavemc() { var b = document.querySelector('[id$="btnSaveMC"]'); if (b) b.disabled = false; }
</script>
<div class="HearingDispositionHistory">
  <div><b>HDHistory</b><br /><asp:DataGrid ID="dgHDHistory" runat="server">
      <SelectedItemStyle BackColor="#C8D8F0" />
      <Columns>
        <asp:TemplateColumn><ItemTemplate><asp:ImageButton ID="ImgBtnSelect" runat="server" CommandName="SEL" AlternateText="Select" /></ItemTemplate></asp:TemplateColumn>
      </Columns>
    </asp:DataGrid></div>
  <div><span>Right MC</span> <asp:DropDownList ID="ddlRight_MC" runat="server" /></div>
  <div><span>Left MC</span> <asp:DropDownList ID="ddlLeft_MC" runat="server" /></div>
  <div><span>SF MC</span> <asp:DropDownList ID="ddlSF_MC" runat="server" /></div>
  <div><asp:Button ID="btnSaveMC" runat="server" Text="Save MC" /></div>
  <div><input type="hidden" id="hidRefreshRATs" runat="server" /></div>
</div>
