<%@ WebService Language="C#" Class="ExceptionReporterWS.ReporterService" %>
