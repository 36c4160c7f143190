<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.FileCabinet" %>
<script type="text/javascript">
  function getBabies(code, name, load) {
    window.location.href = '/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=' + code + '&ListStateName=' + encodeURIComponent(name);
  }
</script>
<style type="text/css">
  .fcDrawer > div { position: static !important; height: auto !important; width: auto !important; }
  .fcDrawer span { position: relative !important; display: block; top: 0 !important; width: auto !important; margin-right: 10px; cursor: pointer; }
  /* a label ends at the drawer's edge, whatever its indent, and covers nothing beside the cabinet, also once hovered (the style then reads "left: 55px") */
  .fcDrawer span[style*="55px"] { margin-right: 55px; }
</style>
<div class="FileCabinet" style="width:220px;">
  <div><a id="AllDataLink" runat="server" href="/HiTrack_4/HiTrack_4_Web_PL/MainPage.aspx?ListStateCode=BBBBBBBB-FA1C-4398-9230-045D3CE59640&amp;ListStateName=All_Babies">All Babies</a></div>
  <div><b>Action</b></div>
  <div class="fcDrawer"><%# getFolderHtml("action") %></div>
  <div><b>No Action</b></div>
  <div class="fcDrawer"><%# getFolderHtml("no_action") %></div>
</div>
