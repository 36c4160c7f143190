''' <summary>
''' Wraps the typed baby classification dataset, loading and saving through one
''' DataAccess.DacBabyClassf made in the constructor, which also receives the session settings.
''' GetClassificationMetaDataSet returns a separate DataSet from the Dac instead of filling this
''' one.
''' </summary>
Public Class ClassificationDataSet
    Inherits DataAccess.DsBabyClassf

    Private m_Dac As DataAccess.DacBabyClassf

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_Dac.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_Dac.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Sub New(ByVal ConnectionString As String)
        m_Dac = New DataAccess.DacBabyClassf(ConnectionString)
    End Sub

    Public Function GetClassificationMetaDataSet() As DataSet
        Return m_Dac.GetClassificationMetaDataSet()
    End Function
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_Dac.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
