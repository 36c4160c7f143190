''' <summary>
''' Amplification data set. Only Fill, Update and session variables are delegated to
''' DacAmplification.
''' </summary>
Public Class AmplificationDataSet
    Inherits DataAccess.DsAmplification

    ''' <summary>
    ''' Created once in the constructor and shared by Fill, Update and SetSessionVariables, so all
    ''' three use the same connection string.
    ''' </summary>
    Private m_DacAmplification As DataAccess.DacAmplification
    Public Sub New(ByVal ConnectionString As String)
        m_DacAmplification = New DataAccess.DacAmplification(ConnectionString)
    End Sub
    ''' <summary>
    ''' Hands over this instance itself, so the named tables of this data set are the ones filled,
    ''' with Params passed on unchanged.
    ''' </summary>
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacAmplification.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    ''' <summary>
    ''' Hands over this instance and the given table names.
    ''' </summary>
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacAmplification.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacAmplification.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
