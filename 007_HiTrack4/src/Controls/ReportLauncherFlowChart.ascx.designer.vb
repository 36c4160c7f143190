Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherFlowChart
End Class
End Namespace
