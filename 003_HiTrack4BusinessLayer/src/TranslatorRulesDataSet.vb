' Typed translation DataSet backed by a DacTranslatorRules that holds two connection strings.
' Fill, Update and SetSessionVariables forward to it, as do the three next-ID calls.
' GetStrategyForDataModel builds a parameter table and runs a stored procedure for one scalar.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports HiTrack_4.BusinessLayer.DataAccess

Public Class TranslatorRulesDataSet
    Inherits DsTranslation

    Private m_DacTR As DacTranslatorRules

    ''' <summary>
    ''' Same as the three-argument constructor with blnSetupRuleModification set to False.
    ''' </summary>
    Public Sub New(ByVal ConnectStringHT4 As String, _
                   ByVal ConnectionStringHTMerge As String)
        MyBase.New()

        m_DacTR = New DacTranslatorRules(ConnectStringHT4, _
                                         ConnectionStringHTMerge, _
                                         False)
    End Sub

    Public Sub New(ByVal ConnectStringHT4 As String, _
                   ByVal ConnectionStringHTMerge As String, _
                   ByVal blnSetupRuleModification As Boolean)
        MyBase.New()

        m_DacTR = New DacTranslatorRules(ConnectStringHT4, _
                                         ConnectionStringHTMerge, _
                                         blnSetupRuleModification)
    End Sub

    Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
        Me.m_DacTR.Fill(Me, Params, TableNames)
    End Sub

    Public Sub Update(ByVal ParamArray TableNames() As String)
        Me.m_DacTR.Update(Me, TableNames)
    End Sub

    Public Sub SetSessionVariables(ByVal current_user_name As String, _
                                   ByVal database_timeout As Short)
        m_DacTR.SetSessionVariables(current_user_name, database_timeout)
    End Sub

    Public Function GetStrategyForDataModel(ByVal intDataModel As Integer, _
                                            ByVal intPrecedence As Integer) As Integer
        Dim htParams As Hashtable

        htParams = New Hashtable

        ' For an Integer, Nothing is 0, so a precedence of 0 is never sent. For example, 3 adds
        ' "precedence"=3, while 0 leaves the key out. data_model_id is always added.
        If (intPrecedence <> Nothing) Then
            htParams.Add("precedence", intPrecedence)
        End If

        htParams.Add("data_model_id", intDataModel)

        ' Any exception, including a DBNull scalar that fails the cast, is passed on to the
        ' caller. A scalar of Nothing still converts to 0. Callers cannot tell that case from
        ' a real strategy of 0.
        Return CType(Me.m_DacTR.ExecuteScalar("procStrategySelectForModel", _
                                              htParams), _
                     Integer)
    End Function

    ''' <summary>
    ''' Each next-ID value comes straight from the data-access object. This class keeps no counter
    ''' of its own.
    ''' </summary>
    Public Function GetNextID() As Guid
        Return m_DacTR.GetNextID()
    End Function


    Public Function GetNextActionID() As Integer
        Return m_DacTR.GetNextActionID()
    End Function


    Public Function GetNextActionParameterID() As Integer
        Return m_DacTR.GetNextActionParameterID()
    End Function
End Class
