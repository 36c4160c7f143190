Partial Public Class Amplification
End Class
