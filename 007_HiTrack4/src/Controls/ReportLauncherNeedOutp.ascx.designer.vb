Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherNeedOutp
End Class
End Namespace
