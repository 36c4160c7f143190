<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.babyPicture1" %>
<div class="babyPicture1">
</div>
