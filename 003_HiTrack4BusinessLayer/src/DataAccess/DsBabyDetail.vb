Namespace DataAccess
''' <summary>
''' Joins data from Baby with other static data records
''' </summary>
Partial Class DsBabyDetail
End Class
End Namespace
