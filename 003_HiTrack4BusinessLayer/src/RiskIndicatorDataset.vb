' Typed risk-indicator DataSet whose only data member is Fill, which loads this instance through a
' DacRiskIndicator it creates. The class itself has no Update or SetSessionVariables.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class RiskIndicatorDataset
    Inherits DsRiskIndicator

    Private m_DacRiskIndicator As DacRiskIndicator

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        ' Each instance owns its own data-access object, built from the given connection string.
        m_DacRiskIndicator = New DacRiskIndicator(ConnectionString)
    End Sub

    'Fill
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicator.Fill(Me, Params, TableNames)
    End Sub

    ''' <summary>
    ''' Field-name constants whose values equal their names, covering display, ordering, risk and
    ''' audit fields.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const label As String = "label"
        Public Const description As String = "description"
        Public Const list_order As String = "list_order"
        Public Const visibility As String = "visibility"
        Public Const risk_level As String = "risk_level"
        Public Const default_value As String = "default_value"
        Public Const required As String = "required"
        Public Const auto_fill_condition As String = "auto_fill_condition"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"

    End Class
End Class
