' Typed risk-evaluation DataSet that forwards Fill, Update and SetSessionVariables to a
' DacRiskEvaluations made in the constructor. It always passes itself as the DataSet to load or
' save.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class RiskEvaluationsDataset
    Inherits DsRiskEvaluations

    Private m_DacRiskIndicators As DacRiskEvaluations

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        m_DacRiskIndicators = New DacRiskEvaluations(ConnectionString)
    End Sub

    'Fill
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicators.Fill(Me, Params, TableNames)
    End Sub

    'Update
    Public Sub Update(ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicators.Update(Me, TableNames)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                   ByVal database_timeout As Short)
        m_DacRiskIndicators.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    ''' <summary>
    ''' Constants whose values equal their names, so callers can name fields by constant rather than
    ''' by string literal.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const baby_id As String = "baby_id"
        Public Const date_frozen As String = "date_frozen"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
    End Class

End Class
