Imports System.Collections
Imports System.Data.SqlTypes
Imports HiTrack_4.BusinessLayer.DataAccess
Imports System.Data.SqlClient
''' <summary>
''' Wrapper over one DacRecomAction, which may be created in single-baby mode; every member forwards
''' to it.
''' </summary>
Public Class RecomActionDataSet
    Inherits DsRecomAction

    Private m_DacRecomAction As DacRecomAction

    Public Sub New(ByVal ConnectionString As String)
        m_DacRecomAction = New DacRecomAction(ConnectionString)
    End Sub

    ''' <summary>
    ''' Passes the mode flag to the data access object; the one-argument constructor leaves the mode
    ''' at that object's own setting.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, ByVal blnSingleBabyMode As Boolean)
        m_DacRecomAction = New DacRecomAction(ConnectionString, blnSingleBabyMode)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacRecomAction.Fill(Me, Params, TableNames)

    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacRecomAction.Update(Me, TableNames)
    End Sub

    ''' <summary>
    ''' Returns the executed SqlCommand so callers can read its output parameters.
    ''' </summary>
    Public Overloads Function ExecuteNonQuery(ByVal CommandName As String, ByVal Params As Hashtable) As SqlCommand
        Return m_DacRecomAction.ExecuteNonQuery(CommandName, Params)
    End Function

    Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Int16)
        m_DacRecomAction.SetSessionVariables(current_user_name, database_timeout)
    End Sub


    Public Sub UpdateWithParams(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        m_DacRecomAction.Update(Me, Params, TableNames)
    End Sub 'UpdateWithParams

    ''' <summary>
    ''' Reads and writes the flag held by the same data access object that Fill and Update use.
    ''' </summary>
    Public Property SingleBabyMode() As Boolean
        Get
            Return m_DacRecomAction.SingleBabyMode
        End Get
        Set(ByVal Value As Boolean)
            m_DacRecomAction.SingleBabyMode = Value
        End Set
    End Property



End Class
