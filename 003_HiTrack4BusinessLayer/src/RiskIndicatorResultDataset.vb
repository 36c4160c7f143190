' Typed DataSet for risk-indicator results. Fill, Update and SetSessionVariables all go through
' one DacRiskIndicatorResult made in the constructor, so the same object handles both loading and
' saving for this instance.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class RiskIndicatorResultDataset
    Inherits DsRiskIndicatorResult

    Private m_DacRiskIndicatorResult As DacRiskIndicatorResult

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        m_DacRiskIndicatorResult = New DacRiskIndicatorResult(ConnectionString)
    End Sub

    'Fill
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicatorResult.Fill(Me, Params, TableNames)
    End Sub

    'Update
    Public Sub Update(ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicatorResult.Update(Me, TableNames)
    End Sub

    ''' <summary>
    ''' database_timeout is a Short, so with Option Strict Off a larger Integer argument is narrowed
    ''' at the call and throws an overflow above 32767.
    ''' </summary>
    Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                   ByVal database_timeout As Short)
        m_DacRiskIndicatorResult.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    ''' <summary>
    ''' Field-name constants whose values equal their names. indicators_id and indicator_id are
    ''' separate fields.
    ''' </summary>
    Public Class Fields
        Public Const indicators_id As String = "indicators_id"
        Public Const indicator_id As String = "indicator_id"
        Public Const source_id As String = "source_id"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
        Public Const result As String = "result"
        Public Const details As String = "details"
        Public Const date_assessed As String = "date_assessed"

    End Class
End Class
