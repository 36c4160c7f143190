Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherDataCleaning
End Class
End Namespace
