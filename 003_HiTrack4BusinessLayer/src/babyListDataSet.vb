' Gives a plain DataSet, with no typed tables of its own, loading, saving and command execution
' through one DataAccess.DacBabyList built from the connection string. The milestone list and the
' facility count come back as return values rather than being filled into this dataset.
Option Explicit On

Public Class babyListDataSet
    Inherits DataSet

    Private m_DacBabyList As DataAccess.DacBabyList
    Public Sub New(ByVal ConnectionString As String)
        m_DacBabyList = New DataAccess.DacBabyList(ConnectionString)
    End Sub
    Public Overloads Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacBabyList.Fill(DirectCast(Me, DataSet), Params, TableNames)
    End Sub
    Public Overloads Sub Update(ByVal ParamArray TableNames() As String)
        m_DacBabyList.Update(DirectCast(Me, DataSet), TableNames)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
        m_DacBabyList.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    ''' <summary>
    ''' Returns the executed SqlCommand so the caller can read parameter values after the command
    ''' has run.
    ''' </summary>
    Public Overloads Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlClient.SqlCommand
        Return m_DacBabyList.ExecuteNonQuery(CommandName, Params)
    End Function

    ''' <summary>
    ''' OnlyMileStoneNumber defaults to -1 and is passed unchanged, with the three milestone ages
    ''' and the where clause, to the Dac; the result is a separate DataSet.
    ''' </summary>
    Public Function GetMileStoneBabyList(ByVal facilityID As Guid, ByVal whereClause As String, ByVal milestone1age As Short, ByVal milestone2age As Short, ByVal milestone3age As Short, Optional ByVal OnlyMileStoneNumber As Short = -1) As DataSet
        Return m_DacBabyList.GetMileStoneBabyList(facilityID, whereClause, milestone1age, milestone2age, milestone3age, OnlyMileStoneNumber)
    End Function

    Public Function BabyFacilityCount(ByVal facility_id As Guid, ByVal is_transfer_list As Boolean, ByVal is_facility_group_list As Boolean) As Long
        Return m_DacBabyList.BabyFacilityCount(facility_id, is_transfer_list, is_facility_group_list)
    End Function

End Class
