Namespace DataAccess
Partial Class DsContacts

End Class
End Namespace
