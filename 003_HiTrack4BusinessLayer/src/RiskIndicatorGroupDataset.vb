' Typed risk-indicator-group DataSet whose only data member is Fill, which loads this instance
' through a DacRiskIndicatorGroup built from the connection string.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class RiskIndicatorGroupDataset
    Inherits DsRiskIndicatorGroup

    Private m_DacRiskIndicatorGroup As DacRiskIndicatorGroup

    Public Sub New(ByVal ConnectionString As String)
        MyBase.New()
        m_DacRiskIndicatorGroup = New DacRiskIndicatorGroup(ConnectionString)
    End Sub

    'Fill
    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacRiskIndicatorGroup.Fill(Me, Params, TableNames)
    End Sub

    ''' <summary>
    ''' Field-name constants whose values equal their names. Unlike the risk-indicator list, these
    ''' include facility_id.
    ''' </summary>
    Public Class Fields
        Public Const id As String = "id"
        Public Const label As String = "label"
        Public Const description As String = "description"
        Public Const list_order As String = "list_order"
        Public Const change_datetime As String = "change_datetime"
        Public Const change_user_id As String = "change_user_id"
        Public Const facility_id As String = "facility_id"
    End Class
End Class
