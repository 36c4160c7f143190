Option Strict On
Option Explicit On


Namespace Controls
Partial Public Class ReportLauncherAmplification
End Class
End Namespace
