''' <summary>
''' Contacts data set. Constraint checking is off for the whole life of the instance.
''' </summary>
Public Class ContactsDataSet
    Inherits DataAccess.DsContacts

    Private m_DacContacts As DataAccess.DacContacts


    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacContacts.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub

    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacContacts.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub New(ByVal strConnectString As String)
        m_DacContacts = New DataAccess.DacContacts(strConnectString)
        'Without this line you'll get an error when a baby has been received in transfer-in
        'The error is about not having a "contacts" row for the baby
        Me.EnforceConstraints = False
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacContacts.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Public Function Contact_Role_InsertForBabiesInBasket(ByVal ht_user_id As Guid _
    , ByVal contact_id As Guid _
    , ByVal contact_role_type As Guid _
    , ByVal change_user_id As String) As Integer
        ' The returned Integer comes unchanged from DacContacts.
        Return m_DacContacts.Contact_Role_InsertForBabiesInBasket(ht_user_id, contact_id, contact_role_type, change_user_id)
    End Function


End Class
