' Wraps the typed code table dataset around one DataAccess.DacCodeTable created from the
' connection string, through which every method passes. Update saves the named tables without
' parameters and UpdateWithParams with a parameter table.
Option Explicit On

Public Class codeTableDataSet
    Inherits DataAccess.DsCodeTable

    Private m_DacCodeTable As DataAccess.DacCodeTable

    Public Sub New(ByVal ConnectionString As String)
        m_DacCodeTable = New DataAccess.DacCodeTable(ConnectionString)
    End Sub

    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacCodeTable.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub

    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacCodeTable.Update(DirectCast(Me, DataSet), TableNames)
    End Sub

    Public Overloads Sub UpdateWithParams(ByVal params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacCodeTable.Update(DirectCast(Me, DataSet), params, TableNames)
    End Sub

    ''' <summary>
    ''' Returns the executed SqlCommand so the caller can read parameter values after the command
    ''' runs.
    ''' </summary>
    Public Overloads Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlClient.SqlCommand
        Return m_DacCodeTable.ExecuteNonQuery(CommandName, Params)
    End Function

    ''' <summary>
    ''' The duplicate test itself is done by the Dac from the code id, table name, description and
    ''' alternate code; this class only forwards them.
    ''' </summary>
    Public Function DuplicateExists(ByVal gidCode As Guid, ByVal strTableName As String, ByVal strDescription As String, ByVal strAltCode As String) As Boolean
        Return m_DacCodeTable.DuplicateExists(gidCode, strTableName, strDescription, strAltCode)
    End Function

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacCodeTable.SetSessionVariables(current_user_name, database_timeout)
    End Sub

End Class
