' Typed user-group DataSet that forwards Fill, Update and SetSessionVariables to a DacUserGroup
' built from the connection string, passing itself as the DataSet.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class UserGroupDataSet
    Inherits DsUserGroup

    Private m_DacUsergroup As DacUserGroup

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        m_DacUsergroup = New DacUserGroup(ConnectionString)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacUsergroup.Fill(Me, Params, TableNames)
    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        Me.m_DacUsergroup.Update(Me, TableNames)
    End Sub

    ''' <summary>
    ''' Forwards the user name and timeout so the data-access object can use them for later calls.
    ''' </summary>
    Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                   ByVal database_timeout As Short)
        m_DacUsergroup.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
