<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.babyPicture1" %>
<div class="babyPicture1">
  <table cellspacing="0" cellpadding="0"><%# getBabyDetail() %></table>
  <div class="AdvancedDetails"><%# getAdvancedDetails() %></div>
</div>
