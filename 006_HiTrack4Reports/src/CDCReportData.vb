Partial Public Class CDCReportData
End Class
