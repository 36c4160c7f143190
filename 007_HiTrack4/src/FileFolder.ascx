<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FileFolder" %>
<div class="FileFolder">
  <div><span id="short_baby_info" runat="server"></span></div>
</div>
