<%@ WebService Language="C#" Class="HiTrack_4.WSImporter" %>
