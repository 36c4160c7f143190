<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.FixUC" %>
