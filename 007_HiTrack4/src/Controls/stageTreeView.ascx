<%@ Control Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.Controls.stageTreeView" %>
<div class="stageTreeView">
</div>
