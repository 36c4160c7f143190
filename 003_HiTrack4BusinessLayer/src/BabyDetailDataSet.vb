''' <summary>
''' Wraps the typed baby detail dataset and routes every load, save and command through one
''' DataAccess.DacBabyDetail built from the constructor's connection string. Update saves the named
''' tables with no parameters, while UpdateWithParams hands a parameter table to the same Dac
''' update. ExecuteNonQuery returns the executed SqlCommand so callers can read its parameters
''' afterwards.
''' </summary>
Public Class BabyDetailDataSet
    Inherits DataAccess.DsBabyDetail

    Private m_DacBabyDetail As DataAccess.DacBabyDetail
    Public Sub New(ByVal ConnectionString As String)
        m_DacBabyDetail = New DataAccess.DacBabyDetail(ConnectionString)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyDetail.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacBabyDetail.Update(DirectCast(Me, DataSet), TableNames)
    End Sub
    Public Overloads Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlClient.SqlCommand
        Return m_DacBabyDetail.ExecuteNonQuery(CommandName, Params)
    End Function
    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacBabyDetail.SetSessionVariables(current_user_name, database_timeout)
    End Sub
    Public Overloads Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyDetail.Update(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
End Class
