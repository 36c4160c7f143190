' Typed DataSet linking user groups to access rights. Fill, Update and SetSessionVariables forward
' this instance or their values to a DacUserGroupPossessesAccessRight made once in the
' constructor.
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class UserGroupPossessesAccessRightDataSet
    Inherits DsUserGroupPossessesAccessRight

    Private m_DacUserGroupPossessesAccessRight As DacUserGroupPossessesAccessRight

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        m_DacUserGroupPossessesAccessRight = New DacUserGroupPossessesAccessRight(ConnectionString)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacUserGroupPossessesAccessRight.Fill(Me, Params, TableNames)
    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        Me.m_DacUserGroupPossessesAccessRight.Update(Me, TableNames)
    End Sub

    ''' <summary>
    ''' Forwards the user name and a Short timeout to the same data-access object that Fill and
    ''' Update use.
    ''' </summary>
    Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                   ByVal database_timeout As Short)
        m_DacUserGroupPossessesAccessRight.SetSessionVariables(current_user_name, database_timeout)
    End Sub
End Class
