Namespace DataAccess
Partial Class DsRiskIndicator
End Class
End Namespace
