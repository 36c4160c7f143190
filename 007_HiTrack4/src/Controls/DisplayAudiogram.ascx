<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.DisplayAudiogram" %>
<script type="text/javascript">
  function setNew() { window.open('CreateOrEditAudiogram.aspx?mode=new', 'Audiogram', 'width=900,height=700,resizable=yes,scrollbars=yes'); }
  function setEdit() { window.open('CreateOrEditAudiogram.aspx?mode=edit', 'Audiogram', 'width=900,height=700,resizable=yes,scrollbars=yes'); }
</script>
<div class="DisplayAudiogram">
  <div><input type="button" id="BtnEdit" runat="server" value="Edit" onclick="setEdit();" /> <input type="button" value="New Audiogram" style='<%# GetVisibiltyForAddButton() %>' onclick="setNew();" /></div>
  <div><asp:Button ID="btnDelete" runat="server" Text="Delete" /></div>
  <div><asp:Button ID="btnGenerateReport" runat="server" Text="Generate Report" /></div>
  <div><asp:Label ID="lblRightPta" runat="server" /></div>
  <div><asp:Label ID="lblLeftPta" runat="server" /></div>
  <div><asp:Label ID="lblSoundF" runat="server" /></div>
  <div><asp:Button ID="btnShowNext" runat="server" Text="Show Next" /></div>
  <div><asp:Label ID="lblAudiogramNo" runat="server" /></div>
  <div><asp:Label ID="lblSlash" runat="server" Text="Slash" /></div>
  <div><asp:Label ID="lblTotalAudiogram" runat="server" /></div>
  <div><asp:Button ID="btnShowPrevious" runat="server" Text="Show Previous" /></div>
  <div><asp:Label ID="lblATitle" runat="server" /></div>
  <div><asp:Label ID="lblAudiologist" runat="server" /></div>
  <div><asp:Label ID="lblDCreated" runat="server" /></div>
  <div><asp:Label ID="lblStage" runat="server" /></div>
  <div><asp:ImageButton ID="AudiogramImgBtn" runat="server" AlternateText="Audiogram Img Btn" /></div>
  <div><asp:Label ID="lblDateCreated" runat="server" Text="Date Created" /></div>
</div>
