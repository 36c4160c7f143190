Option Strict On
Option Explicit On

Partial Public Class BabyList
End Class
