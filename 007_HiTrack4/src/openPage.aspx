<%@ Page Language="C#" AutoEventWireup="false" Inherits="HiTrack_4.openPage" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Flow Chart</title></head>
<body>
  <form id="Form1" runat="server">
    <%= getFlowChartTitle() %>
    <h4>Inpatient Screening</h4>
    <%= getHTMLTable("220", "60", "InpCount", 0, "InpScreened") %>
    <h5>Not screened</h5>
    <%= getHTMLTable("220", "60", "InpCount", 1, "InpNotScreened") %>
    <h4>Outpatient Screening, left ear</h4>
    <div><%= getHTMLLabel("OutpLCount", 0) %></div>
    <%= getHTMLTable("220", "60", "OutpLCount", 1, "OutpLNotScreened") %>
    <div><%= getHTMLLabel("OutpLCount", 2) %></div>
    <div><%= getHTMLLabel("OutpLCount", 3) %></div>
    <div><%= getHTMLLabel("OutpLCount", 4) %></div>
    <h4>Outpatient Screening, right ear</h4>
    <div><%= getHTMLLabel("OutpRCount", 0) %></div>
    <%= getHTMLTable("220", "60", "OutpRCount", 1, "OutpRNotScreened") %>
    <div><%= getHTMLLabel("OutpRCount", 2) %></div>
    <div><%= getHTMLLabel("OutpRCount", 3) %></div>
    <div><%= getHTMLLabel("OutpRCount", 4) %></div>
    <h4>Evaluation</h4>
    <%= getHTMLTable("220", "60", "EvalSubCategory", 0, "NotEval") %>
    <%= getHTMLTable("220", "60", "EvalSubCategory", 1, "EvalInProcess") %>
    <%= getHTMLTable("220", "60", "EvalSubCategory", 2, "ConfirmedLoss") %>
  </form>
</body>
</html>
