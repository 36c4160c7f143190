<%@ Application Language="C#" Inherits="HiTrack_4.Global" %>
